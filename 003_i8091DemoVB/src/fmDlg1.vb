' The dialog edits the parameters of whichever I-8091 command fmMain.cmdNo selects, and it
' exchanges every value through fmMain's shared fields. On load it relabels or hides rows for that
' command and fills the boxes from fmMain's stored values. OK parses and range-checks the boxes,
' writes them back to fmMain, sets fmMain.btnOK to True and closes. Cancel closes without storing
' anything. cmdNo must already be set when the form loads, because both Load and OK branch on it.
Imports Wincon

Partial Public Class fmDlg1	'dialog box form class

    Public Sub New()
        ' InitializeComponent creates the labels, boxes, panel and buttons, so it must run before
        ' the Load handler touches them.
        MyBase.New()
        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()
    End Sub 'New

    Private Sub fmDlg1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer layout already matches Set Var. Other cases relabel it or hide the third
        ' and fourth rows. An unmatched cmdNo shows that layout unchanged.
        Select Case fmMain.cmdNo
            Case fmMain.i8091_Set_Var
                Me.Text = "I-8091 Set Var"
                ' Numeric fields are turned into text implicitly here, while the Arc02 case
                ' converts explicitly with Convert.ToString.
                textBox1.Text = fmMain.card1_DDA
                textBox2.Text = fmMain.card1_AD
                textBox3.Text = fmMain.card1_LSP
                textBox4.Text = fmMain.card1_HSP
            Case fmMain.i8091_Intp_Pulse
                Me.Text = "I-8091 Intp Pulse"
                ' Pulse and Line take only an X and a Y value, so rows three and four are hidden.
                label3.Visible = False
                label4.Visible = False
                textBox3.Visible = False
                textBox4.Visible = False
                label1.Text = "X pulse number (-2047 ~ 2047)"
                label2.Text = "Y pulse number (-2047 ~ 2047)"
                textBox1.Text = fmMain.xpulse
                textBox2.Text = fmMain.ypulse
            Case fmMain.i8091_Intp_Line
                Me.Text = "I-8091 Intp Line"
                label3.Visible = False
                label4.Visible = False
                textBox3.Visible = False
                textBox4.Visible = False
                label1.Text = "X pulse number (-524287 ~ 524287)"
                label2.Text = "Y pulse number (-524287 ~ 524287)"
                textBox1.Text = fmMain.x
                textBox2.Text = fmMain.y
            ' Line02 keeps the third row and relabels it for speed. Only the fourth row is hidden.
            Case fmMain.i8091_Intp_Line02
                Me.Text = "I-8091 Intp Line02"
                label4.Visible = False
                textBox4.Visible = False
                label1.Text = "X pulse number (+- 2^31-1)"
                label2.Text = "Y pulse number (+- 2^31-1)"
                label3.Text = "Input speed (LSP ~ 2040)"
                textBox1.Text = fmMain.x
                textBox2.Text = fmMain.y
                textBox3.Text = fmMain.speed
            Case fmMain.i8091_Intp_Circle02
                Me.Text = "I-8091 Intp Circle02"
                label4.Visible = False
                textBox4.Visible = False
                label1.Text = "Center Point X"
                label2.Text = "Center Point Y"
                label3.Text = "Input speed (LSP ~ 2040)"
                textBox1.Text = fmMain.x
                textBox2.Text = fmMain.y
                textBox3.Text = fmMain.speed
                ' panel1 holds the two direction buttons. Only the circle and arc cases show it.
                panel1.Visible = True
                ' Any dir value other than CW checks radioButton2, so an unset or unknown
                ' direction appears as counter-clockwise.
                If fmMain.dir = fmMain.CW Then
                    radioButton1.Checked = True
                Else
                    radioButton1.Checked = False
                End If
                ' radioButton2 mirrors radioButton1, so exactly one direction starts checked.
                radioButton2.Checked = Not (radioButton1.Checked)
            ' Arc02 uses all four rows: radius in the third and speed in the fourth.
            Case fmMain.i8091_Intp_Arc02
                Me.Text = "I-8091 Intp Arc02"
                label1.Text = "Center Point X"
                label2.Text = "Center Point Y"
                label3.Text = "Radius R"
                label4.Text = "Input speed (LSP ~ 2040)"
                textBox1.Text = Convert.ToString(fmMain.x)
                textBox2.Text = Convert.ToString(fmMain.y)
                textBox3.Text = Convert.ToString(fmMain.R)
                textBox4.Text = Convert.ToString(fmMain.speed)
                panel1.Visible = True
                If fmMain.dir = fmMain.CW Then
                    radioButton1.Checked = True
                Else
                    radioButton1.Checked = False
                End If
                radioButton2.Checked = Not (radioButton1.Checked)
        End Select
    End Sub

    ''' <summary>
    ''' Closing here leaves every fmMain field and btnOK as they were.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Conversions throw on empty, non-numeric or out-of-range text, and a speed outside its
    ''' label's range throws too. A note then says so, the dialog stays open and fmMain.btnOK stays
    ''' unset. Every box is converted before any fmMain field is stored.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
        Select Case fmMain.cmdNo
            Case fmMain.i8091_Set_Var
                ' Byte conversion limits DDA and AD to 0..255. For example, "300" raises
                ' OverflowException and "" raises FormatException.
                Dim dda As Byte = Convert.ToByte(textBox1.Text), ad As Byte = Convert.ToByte(textBox2.Text)
                Dim lsp As Integer = Convert.ToInt32(textBox3.Text), hsp As Integer = Convert.ToInt32(textBox4.Text)
                ' LSP must be 1..254, and HSP must lie between LSP and 2040. For example, lsp=10
                ' with hsp=5 fails, and lsp=10 with hsp=2040 passes. The message joins both
                ' labels, so the note names the two speed fields.
                If lsp < 1 Or lsp > 254 Or hsp < lsp Or hsp > 2040 Then Throw New OverflowException(label3.Text & ", " & label4.Text)
                fmMain.card1_DDA = dda
                fmMain.card1_AD = ad
                fmMain.card1_LSP = lsp
                fmMain.card1_HSP = hsp
            Case fmMain.i8091_Intp_Pulse
                ' Int16 conversion accepts -32768..32767 and rejects anything wider.
                Dim xpulse As Short = Convert.ToInt16(textBox1.Text), ypulse As Short = Convert.ToInt16(textBox2.Text)
                fmMain.xpulse = xpulse
                fmMain.ypulse = ypulse
            Case fmMain.i8091_Intp_Line
                Dim x As Integer = Convert.ToInt32(textBox1.Text), y As Integer = Convert.ToInt32(textBox2.Text)
                fmMain.x = x
                fmMain.y = y
            Case fmMain.i8091_Intp_Line02
                Dim x As Integer = Convert.ToInt32(textBox1.Text), y As Integer = Convert.ToInt32(textBox2.Text)
                Dim speed As Integer = Convert.ToInt32(textBox3.Text)
                ' The lower bound is the card1_LSP in effect now, so it follows the last accepted
                ' Set Var. With LSP 10, speed 5 is rejected, while 10 through 2040 are stored.
                If speed < fmMain.card1_LSP Or speed > 2040 Then Throw New OverflowException(label3.Text)
                fmMain.x = x
                fmMain.y = y
                fmMain.speed = speed
            Case fmMain.i8091_Intp_Circle02
                Dim x As Integer = Convert.ToInt32(textBox1.Text), y As Integer = Convert.ToInt32(textBox2.Text)
                Dim speed As Integer = Convert.ToInt32(textBox3.Text)
                If speed < fmMain.card1_LSP Or speed > 2040 Then Throw New OverflowException(label3.Text)
                fmMain.x = x
                fmMain.y = y
                fmMain.speed = speed
                ' The checked button decides the direction: radioButton1 gives CW, and anything
                ' else gives CCW.
                If radioButton1.Checked = True Then
                    fmMain.dir = fmMain.CW
                Else
                    fmMain.dir = fmMain.CCW
                End If
            Case fmMain.i8091_Intp_Arc02
                Dim x As Integer = Convert.ToInt32(textBox1.Text), y As Integer = Convert.ToInt32(textBox2.Text)
                ' The radius is checked only by what Int32 can hold.
                Dim r As Integer = Convert.ToInt32(textBox3.Text), speed As Integer = Convert.ToInt32(textBox4.Text)
                ' Arc02 keeps speed in the fourth box, so the message uses label4.
                If speed < fmMain.card1_LSP Or speed > 2040 Then Throw New OverflowException(label4.Text)
                fmMain.x = x
                fmMain.y = y
                fmMain.R = r
                fmMain.speed = speed
                If radioButton1.Checked = True Then
                    fmMain.dir = fmMain.CW
                Else
                    fmMain.dir = fmMain.CCW
                End If
        End Select
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
            ' For range failures the message is the label text, so the note shows which field to
            ' correct.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
            ' Leaving here skips setting btnOK and closing.
            Exit Sub
        End Try
        ' This line is reached after a case stores its values. It is also reached when cmdNo
        ' matches no case, which sets btnOK without storing anything.
        fmMain.btnOK = True
        Me.Close()
    End Sub

End Class
