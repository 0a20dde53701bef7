' Part of the stand-in for the controller's module driver (see Wcon.vb): the 8091 two-axis
' motion module. Axis 1 is X and axis 2 is Y; positions are in pulses. Commands go to a card
' number bound to a slot by REGISTRATION; a command to an unbound card number does nothing.
Partial Public Class Wcon
    Public Class I8091
        Private Class Card
            Public Slot As Integer
            Public Position(1) As Long
            Public Moving(1) As Boolean
            ''' <summary>The values last sent with each SET_* command.</summary>
            Public Settings As New Dictionary(Of String, Object())
        End Class

        ''' <summary>A path started by INTP_LINE02, INTP_CIRCLE02 or INTP_ARC02.</summary>
        Private Class Path
            Public Card As Card
            Public Remaining As Long
            Public Speed As Integer
            Public X As Long
            Public Y As Long
        End Class

        Private Shared ReadOnly cards As New Dictionary(Of Integer, Card)
        Private Shared ReadOnly bound As New Dictionary(Of Byte, Card)
        Private Shared running As Path

        ''' <summary>The card bound to the number, with the command logged, or Nothing.</summary>
        Private Shared Function Command(ByVal cardNo As Byte, ByVal name As String, ByVal ParamArray values() As Object) As Card
            If Not bound.ContainsKey(cardNo) Then Return Nothing
            Log(bound(cardNo).Slot, "I8091", name, values)
            Return bound(cardNo)
        End Function

        Private Shared Sub Store(ByVal cardNo As Byte, ByVal name As String, ByVal ParamArray values() As Object)
            Dim c As Card = Command(cardNo, name, values)
            If c IsNot Nothing Then c.Settings(name) = values
        End Sub

        ''' <summary>Moves both axes by (x, y); they end stopped.</summary>
        Private Shared Sub MoveBy(ByVal c As Card, ByVal x As Long, ByVal y As Long)
            If c Is Nothing Then Return
            c.Position(0) += x
            c.Position(1) += y
            c.Moving = New Boolean(1) {}
        End Sub

        Private Shared Sub StartPath(ByVal c As Card, ByVal length As Long, ByVal speed As Integer, ByVal x As Long, ByVal y As Long)
            If c Is Nothing Then Return
            c.Moving = New Boolean() {True, True}
            running = New Path With {.Card = c, .Remaining = length, .Speed = Math.Max(speed, 1), .X = x, .Y = y}
        End Sub

        ''' <summary>Binds the card number to the 8091 in the slot.</summary>
        Public Shared Sub REGISTRATION(ByVal cardNo As Byte, ByVal slot As Byte)
            If ModuleIn(slot) <> 8091 Then Return
            If Not cards.ContainsKey(slot) Then cards(slot) = New Card With {.Slot = slot}
            bound(cardNo) = cards(slot)
            Log(slot, "I8091", "REGISTRATION", cardNo)
        End Sub

        ''' <summary>Stops both axes and sets their positions to 0.</summary>
        Public Shared Sub RESET_SYSTEM(ByVal cardNo As Byte)
            Dim c As Card = Command(cardNo, "RESET_SYSTEM")
            If c Is Nothing Then Return
            c.Position = New Long(1) {}
            c.Moving = New Boolean(1) {}
        End Sub

        Public Shared Sub SET_VAR(ByVal cardNo As Byte, ByVal DDA As Byte, ByVal AD As Byte, ByVal LSP As UShort, ByVal HSP As UShort)
            Store(cardNo, "SET_VAR", DDA, AD, LSP, HSP)
        End Sub

        Public Shared Sub SET_DEFDIR(ByVal cardNo As Byte, ByVal xdir As Byte, ByVal ydir As Byte)
            Store(cardNo, "SET_DEFDIR", xdir, ydir)
        End Sub

        Public Shared Sub SET_MODE(ByVal cardNo As Byte, ByVal xmode As Byte, ByVal ymode As Byte)
            Store(cardNo, "SET_MODE", xmode, ymode)
        End Sub

        Public Shared Sub SET_SERVO_ON(ByVal cardNo As Byte, ByVal xson As Byte, ByVal yson As Byte)
            Store(cardNo, "SET_SERVO_ON", xson, yson)
        End Sub

        Public Shared Sub SET_NC(ByVal cardNo As Byte, ByVal mode As Byte)
            Store(cardNo, "SET_NC", mode)
        End Sub

        ''' <summary>1 when the X axis is stopped, else 0.</summary>
        Public Shared Function IS_X_STOP(ByVal cardNo As Byte) As Byte
            If Not bound.ContainsKey(cardNo) Then Return 0
            Return If(bound(cardNo).Moving(0), CByte(0), CByte(1))
        End Function

        ''' <summary>1 when the Y axis is stopped, else 0.</summary>
        Public Shared Function IS_Y_STOP(ByVal cardNo As Byte) As Byte
            If Not bound.ContainsKey(cardNo) Then Return 0
            Return If(bound(cardNo).Moving(1), CByte(0), CByte(1))
        End Function

        ''' <summary>The X limit switch byte given by WINCON_I8091_LIMITS.</summary>
        Public Shared Function LIMIT_X(ByVal cardNo As Byte) As Byte
            If Not bound.ContainsKey(cardNo) Then Return 0
            Return CByte(Numbers("WINCON_I8091_LIMITS", 2)(0))
        End Function

        ''' <summary>The Y limit switch byte given by WINCON_I8091_LIMITS.</summary>
        Public Shared Function LIMIT_Y(ByVal cardNo As Byte) As Byte
            If Not bound.ContainsKey(cardNo) Then Return 0
            Return CByte(Numbers("WINCON_I8091_LIMITS", 2)(1))
        End Function

        Public Shared Sub STOP_X(ByVal cardNo As Byte)
            Dim c As Card = Command(cardNo, "STOP_X")
            If c IsNot Nothing Then c.Moving(0) = False
        End Sub

        Public Shared Sub STOP_Y(ByVal cardNo As Byte)
            Dim c As Card = Command(cardNo, "STOP_Y")
            If c IsNot Nothing Then c.Moving(1) = False
        End Sub

        Public Shared Sub STOP_ALL(ByVal cardNo As Byte)
            Dim c As Card = Command(cardNo, "STOP_ALL")
            If c IsNot Nothing Then c.Moving = New Boolean(1) {}
        End Sub

        Public Shared Sub SLOW_STOP(ByVal cardNo As Byte, ByVal axis As Byte)
            Dim c As Card = Command(cardNo, "SLOW_STOP", axis)
            If c IsNot Nothing Then c.Moving(axis - 1) = False
        End Sub

        ''' <summary>Slows the axis down; it keeps moving.</summary>
        Public Shared Sub SLOW_DOWN(ByVal cardNo As Byte, ByVal axis As Byte)
            Command(cardNo, "SLOW_DOWN", axis)
        End Sub

        ''' <summary>Homes the axis: position 0, stopped.</summary>
        Public Shared Sub LSP_ORG(ByVal cardNo As Byte, ByVal dir As Byte, ByVal axis As Byte)
            Home(Command(cardNo, "LSP_ORG", dir, axis), axis)
        End Sub

        Public Shared Sub HSP_ORG(ByVal cardNo As Byte, ByVal dir As Byte, ByVal axis As Byte)
            Home(Command(cardNo, "HSP_ORG", dir, axis), axis)
        End Sub

        Private Shared Sub Home(ByVal c As Card, ByVal axis As Byte)
            If c Is Nothing Then Return
            c.Position(axis - 1) = 0
            c.Moving(axis - 1) = False
        End Sub

        ''' <summary>Moves the axis by the pulses; it ends stopped.</summary>
        Public Shared Sub LSP_PULSE_MOVE(ByVal cardNo As Byte, ByVal axis As Byte, ByVal pulse As Integer)
            PulseMove(Command(cardNo, "LSP_PULSE_MOVE", axis, pulse), axis, pulse)
        End Sub

        Public Shared Sub HSP_PULSE_MOVE(ByVal cardNo As Byte, ByVal axis As Byte, ByVal pulse As Integer)
            PulseMove(Command(cardNo, "HSP_PULSE_MOVE", axis, pulse), axis, pulse)
        End Sub

        Private Shared Sub PulseMove(ByVal c As Card, ByVal axis As Byte, ByVal pulse As Integer)
            If c Is Nothing Then Return
            c.Position(axis - 1) += pulse
            c.Moving(axis - 1) = False
        End Sub

        ''' <summary>Starts a continuous move of the axis; it moves until stopped.</summary>
        Public Shared Sub LSP_MOVE(ByVal cardNo As Byte, ByVal dir As Byte, ByVal axis As Byte)
            StartMove(Command(cardNo, "LSP_MOVE", dir, axis), axis)
        End Sub

        Public Shared Sub HSP_MOVE(ByVal cardNo As Byte, ByVal dir As Byte, ByVal axis As Byte)
            StartMove(Command(cardNo, "HSP_MOVE", dir, axis), axis)
        End Sub

        Public Shared Sub CSP_MOVE(ByVal cardNo As Byte, ByVal dir As Byte, ByVal axis As Byte, ByVal speed As UShort)
            StartMove(Command(cardNo, "CSP_MOVE", dir, axis, speed), axis)
        End Sub

        Private Shared Sub StartMove(ByVal c As Card, ByVal axis As Byte)
            If c IsNot Nothing Then c.Moving(axis - 1) = True
        End Sub

        Public Shared Sub INTP_PULSE(ByVal cardNo As Byte, ByVal x As Short, ByVal y As Short)
            MoveBy(Command(cardNo, "INTP_PULSE", x, y), x, y)
        End Sub

        Public Shared Sub INTP_LINE(ByVal cardNo As Byte, ByVal x As Integer, ByVal y As Integer)
            MoveBy(Command(cardNo, "INTP_LINE", x, y), x, y)
        End Sub

        ''' <summary>Starts a line to the point (x, y) away from where the axes stand.</summary>
        Public Shared Sub INTP_LINE02(ByVal cardNo As Byte, ByVal x As Integer, ByVal y As Integer, ByVal speed As UShort, ByVal acc As Byte)
            StartPath(Command(cardNo, "INTP_LINE02", x, y, speed, acc), Math.Max(Math.Abs(CLng(x)), Math.Abs(CLng(y))), speed, x, y)
        End Sub

        ''' <summary>
        ''' Starts a full circle around the centre (x, y) away; each axis travels four radii and
        ''' the circle ends where it started.
        ''' </summary>
        Public Shared Sub INTP_CIRCLE02(ByVal cardNo As Byte, ByVal x As Integer, ByVal y As Integer, ByVal dir As Byte, ByVal speed As UShort, ByVal acc As Byte)
            StartPath(Command(cardNo, "INTP_CIRCLE02", x, y, dir, speed, acc), 4 * CLng(Math.Round(Math.Sqrt(CDbl(x) * x + CDbl(y) * y))), speed, 0, 0)
        End Sub

        ''' <summary>Starts an arc of radius r that ends at the point (x, y) away.</summary>
        Public Shared Sub INTP_ARC02(ByVal cardNo As Byte, ByVal x As Integer, ByVal y As Integer, ByVal r As Integer, ByVal dir As Byte, ByVal speed As UShort, ByVal acc As Byte)
            StartPath(Command(cardNo, "INTP_ARC02", x, y, r, dir, speed, acc), Math.Max(Math.Abs(CLng(x)), Math.Abs(CLng(y))), speed, x, y)
        End Sub

        ''' <summary>
        ''' Advances the running path by its speed in pulses along the longer axis. Returns 0
        ''' (READY) once it is done, else 1.
        ''' </summary>
        Public Shared Function INTP_STOP() As Byte
            If running Is Nothing Then Return 0
            running.Remaining -= running.Speed
            Log(running.Card.Slot, "I8091", "INTP_STOP", Math.Max(running.Remaining, 0))
            If running.Remaining > 0 Then Return 1
            MoveBy(running.Card, running.X, running.Y)
            running = Nothing
            Return 0
        End Function
    End Class
End Class
