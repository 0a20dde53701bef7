''' <summary>
''' What the tests do as a user would: answer the modal dialogs that a click opens, read what the
''' module stand-in printed, and let the program's timers run.
''' </summary>
Public Module Gui
    ''' <summary>
    ''' Runs click while a timer gives each answer, in turn, the modal dialog on top, as the
    ''' click waits in ShowDialog. A failed answer or a dialog left open closes it and fails.
    ''' </summary>
    Public Sub Answer(ByVal click As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim failure As Exception = Nothing
        Dim idle As Integer = 0
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                    If dialog Is Nothing Then Return
                    If failure Is Nothing AndAlso pending.Count > 0 Then
                        Try
                            pending.Dequeue()(dialog)
                        Catch ex As Exception
                            failure = ex
                        End Try
                    Else
                        idle += 1
                        If failure IsNot Nothing OrElse idle > 40 Then
                            If failure Is Nothing Then failure = New AssertionException("A dialog was left open: " & dialog.Text)
                            dialog.Close()
                        End If
                    End If
                End Sub
            timer.Start()
            click()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Assert.That(pending, [Is].Empty, "A dialog that the test answers did not open")
    End Sub

    ''' <summary>Clicks the button of the form (or a message box) that shows the text.</summary>
    Public Sub Press(ByVal form As Control, ByVal text As String)
        For Each child As Control In form.Controls
            If TypeOf child Is Button AndAlso child.Text.Replace("&", "") = text Then
                DirectCast(child, Button).PerformClick()
                Return
            End If
        Next
        Assert.Fail("No button " & text & " on " & form.Text)
    End Sub

    ''' <summary>Exit asks first: No keeps the window open, Yes closes it.</summary>
    Public Sub ExitAsksFirst(ByVal form As Form, ByVal exitButton As Button)
        Answer(AddressOf exitButton.PerformClick, Sub(box) Press(box, "No"))
        Assert.That(form.Visible, [Is].True)
        Answer(AddressOf exitButton.PerformClick, Sub(box) Press(box, "Yes"))
        Assert.That(form.IsDisposed, [Is].True)
    End Sub

    ''' <summary>The lines that the module stand-in printed while the action ran.</summary>
    Public Function Printed(ByVal action As Action) As String
        Dim saved As IO.TextWriter = Console.Out
        Dim output As New IO.StringWriter()
        Console.SetOut(output)
        Try
            action()
        Finally
            Console.SetOut(saved)
        End Try
        Return output.ToString()
    End Function

    ''' <summary>Lets the program's timers run for the time given.</summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do While clock.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub
End Module
