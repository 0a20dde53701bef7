Imports Wincon

Partial Public Class fmDlg1	'dialog box form class

    Public Sub New()
        MyBase.New()
        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()
    End Sub 'New

    Private Sub fmDlg1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer layout already matches cmdNo 2. Other cases relabel it or hide the third
        ' and fourth rows. An unmatched cmdNo shows that layout unchanged.
        Select Case fmMain.cmdNo
            Case 2
                Me.Text = "I-8091 Set Var"
                textBox1.Text = fmMain.card1_DDA
                textBox2.Text = fmMain.card1_AD
                textBox3.Text = fmMain.card1_LSP
                textBox4.Text = fmMain.card1_HSP
            Case 23
                Me.Text = "I-8091 Intp Pulse"
                label3.Visible = False
                label4.Visible = False
                textBox3.Visible = False
                textBox4.Visible = False
                label1.Text = "X pulse number (-2047 ~ 2047)"
                label2.Text = "Y pulse number (-2047 ~ 2047)"
                textBox1.Text = fmMain.xpulse
                textBox2.Text = fmMain.ypulse
            Case 24
                Me.Text = "I-8091 Intp Line"
                label3.Visible = False
                label4.Visible = False
                textBox3.Visible = False
                textBox4.Visible = False
                label1.Text = "X pulse number (-524287 ~ 524287)"
                label2.Text = "Y pulse number (-524287 ~ 524287)"
                textBox1.Text = fmMain.x
                textBox2.Text = fmMain.y
            Case 25
                Me.Text = "I-8091 Intp Line02"
                label4.Visible = False
                textBox4.Visible = False
                label1.Text = "X pulse number (+- 2^31-1)"
                label2.Text = "Y pulse number (+- 2^31-1)"
                label3.Text = "Input speed (LSP ~ 2040)"
                textBox1.Text = fmMain.x
                textBox2.Text = fmMain.y
                textBox3.Text = fmMain.speed
            Case 26
                Me.Text = "I-8091 Intp Circle02"
                label4.Visible = False
                textBox4.Visible = False
                label1.Text = "Center Point X"
                label2.Text = "Center Point Y"
                label3.Text = "Input speed (LSP ~ 2040)"
                textBox1.Text = fmMain.x
                textBox2.Text = fmMain.y
                textBox3.Text = fmMain.speed
                ' panel1 starts hidden, so only the circle and arc commands show the direction
                ' choice.
                panel1.Visible = True
                ' dir 0 shows CW, and every other value shows CCW.
                If fmMain.dir = 0 Then
                    radioButton1.Checked = True
                Else
                    radioButton1.Checked = False
                End If
                ' Clearing radioButton1 does not check its partner, so radioButton2 is set
                ' explicitly to keep exactly one checked.
                radioButton2.Checked = Not (radioButton1.Checked)
            Case 27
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
                If fmMain.dir = 0 Then
                    radioButton1.Checked = True
                Else
                    radioButton1.Checked = False
                End If
                radioButton2.Checked = Not (radioButton1.Checked)
        End Select
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Conversions run in order and throw on empty, non-numeric or out-of-range text. Fields
    ''' assigned before the throw keep their new values, and fmMain.btnOK is then left unset.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Select Case fmMain.cmdNo
            Case 2
                ' Convert.ToByte accepts 0 to 255, so 0 and 255 pass although the label says
                ' 1~254.
                fmMain.card1_DDA = Convert.ToByte(textBox1.Text)
                fmMain.card1_AD = Convert.ToByte(textBox2.Text)
                fmMain.card1_LSP = Convert.ToInt32(textBox3.Text)
                fmMain.card1_HSP = Convert.ToInt32(textBox4.Text)
            Case 23
                ' Convert.ToInt16 accepts -32768 to 32767, so values beyond the labelled -2047 ~
                ' 2047 still pass.
                fmMain.xpulse = Convert.ToInt16(textBox1.Text)
                fmMain.ypulse = Convert.ToInt16(textBox2.Text)
            Case 24
                fmMain.x = Convert.ToInt32(textBox1.Text)
                fmMain.y = Convert.ToInt32(textBox2.Text)
            Case 25
                fmMain.x = Convert.ToInt32(textBox1.Text)
                fmMain.y = Convert.ToInt32(textBox2.Text)
                fmMain.speed = Convert.ToInt32(textBox3.Text)
            Case 26
                fmMain.x = Convert.ToInt32(textBox1.Text)
                fmMain.y = Convert.ToInt32(textBox2.Text)
                fmMain.speed = Convert.ToInt32(textBox3.Text)
                If radioButton1.Checked = True Then
                    ' A nonzero dir other than 1 that was shown as CCW is stored back as 1.
                    fmMain.dir = 0
                Else
                    fmMain.dir = 1
                End If
            Case 27
                fmMain.x = Convert.ToInt32(textBox1.Text)
                fmMain.y = Convert.ToInt32(textBox2.Text)
                fmMain.R = Convert.ToInt32(textBox3.Text)
                fmMain.speed = Convert.ToInt32(textBox4.Text)
                If radioButton1.Checked = True Then
                    fmMain.dir = 0
                Else
                    fmMain.dir = 1
                End If
        End Select
        ' Reached only when every conversion succeeded. Cancel never touches this flag. An
        ' unmatched cmdNo still reaches here with nothing stored.
        fmMain.btnOK = True
        Me.Close()
    End Sub

End Class
