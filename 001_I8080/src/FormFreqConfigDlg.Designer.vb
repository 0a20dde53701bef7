Namespace I8080
Partial Class FormFreqConfigDlg
    Inherits System.Windows.Forms.Form

    '
    ' Clean up any resources being used.
    '
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents buttonOK As System.Windows.Forms.Button
    Friend WithEvents buttonCancel As System.Windows.Forms.Button
    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents textBoxAutoTT As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents textBoxAutoVV As System.Windows.Forms.TextBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents textBoxLowTT As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents textBoxLowVV As System.Windows.Forms.TextBox
    Friend WithEvents textBoxHighTT As System.Windows.Forms.TextBox
    Friend WithEvents textBoxHighVV As System.Windows.Forms.TextBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents label6 As System.Windows.Forms.Label

#Region "Code Created By Windows Form Designer"
    '
    ' Required method for Designer support - do not modify
    ' the contents of this method with the code editor.
    '
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.buttonOK = New System.Windows.Forms.Button()
        Me.buttonCancel = New System.Windows.Forms.Button()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.label1 = New System.Windows.Forms.Label()
        Me.textBoxAutoTT = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.textBoxAutoVV = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.textBoxLowTT = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.textBoxLowVV = New System.Windows.Forms.TextBox()
        Me.textBoxHighTT = New System.Windows.Forms.TextBox()
        Me.textBoxHighVV = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        '
        ' buttonOK
        '
        Me.buttonOK.Location = New System.Drawing.Point(257, 147)
        Me.buttonOK.Size = New System.Drawing.Size(104, 24)
        Me.buttonOK.Text = "OK"
        '
        ' buttonCancel
        '
        Me.buttonCancel.Location = New System.Drawing.Point(377, 147)
        Me.buttonCancel.Size = New System.Drawing.Size(104, 24)
        Me.buttonCancel.Text = "Cancel"
        '
        ' panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.Aqua
        Me.panel1.Controls.Add(Me.label1)
        Me.panel1.Controls.Add(Me.textBoxAutoTT)
        Me.panel1.Controls.Add(Me.label2)
        Me.panel1.Controls.Add(Me.textBoxAutoVV)
        Me.panel1.Controls.Add(Me.label3)
        Me.panel1.Controls.Add(Me.textBoxLowTT)
        Me.panel1.Controls.Add(Me.label4)
        Me.panel1.Controls.Add(Me.textBoxLowVV)
        Me.panel1.Controls.Add(Me.textBoxHighTT)
        Me.panel1.Controls.Add(Me.textBoxHighVV)
        Me.panel1.Controls.Add(Me.label5)
        Me.panel1.Controls.Add(Me.label6)
        Me.panel1.Location = New System.Drawing.Point(17, 11)
        Me.panel1.Size = New System.Drawing.Size(512, 120)
        '
        ' label1
        '
        Me.label1.Location = New System.Drawing.Point(8, 24)
        Me.label1.Size = New System.Drawing.Size(48, 16)
        Me.label1.Text = "AutoTT"
        '
        ' textBoxAutoTT
        '
        Me.textBoxAutoTT.Location = New System.Drawing.Point(64, 24)
        Me.textBoxAutoTT.Text = ""
        '
        ' label2
        '
        Me.label2.Location = New System.Drawing.Point(8, 64)
        Me.label2.Size = New System.Drawing.Size(48, 16)
        Me.label2.Text = "AutoVV"
        '
        ' textBoxAutoVV
        '
        Me.textBoxAutoVV.Location = New System.Drawing.Point(64, 64)
        Me.textBoxAutoVV.Text = ""
        '
        ' label3
        '
        Me.label3.Location = New System.Drawing.Point(176, 24)
        Me.label3.Size = New System.Drawing.Size(48, 16)
        Me.label3.Text = "LowTT"
        '
        ' textBoxLowTT
        '
        Me.textBoxLowTT.Location = New System.Drawing.Point(232, 24)
        Me.textBoxLowTT.Text = ""
        '
        ' label4
        '
        Me.label4.Location = New System.Drawing.Point(176, 64)
        Me.label4.Size = New System.Drawing.Size(48, 16)
        Me.label4.Text = "LowVV"
        '
        ' textBoxLowVV
        '
        Me.textBoxLowVV.Location = New System.Drawing.Point(232, 64)
        Me.textBoxLowVV.Text = ""
        '
        ' textBoxHighTT
        '
        Me.textBoxHighTT.Location = New System.Drawing.Point(400, 24)
        Me.textBoxHighTT.Text = ""
        '
        ' textBoxHighVV
        '
        Me.textBoxHighVV.Location = New System.Drawing.Point(400, 64)
        Me.textBoxHighVV.Text = ""
        '
        ' label5
        '
        Me.label5.Location = New System.Drawing.Point(344, 64)
        Me.label5.Size = New System.Drawing.Size(48, 16)
        Me.label5.Text = "HighVV"
        '
        ' label6
        '
        Me.label6.Location = New System.Drawing.Point(344, 24)
        Me.label6.Size = New System.Drawing.Size(48, 16)
        Me.label6.Text = "HighTT"
        '
        ' FormFreqConfigDlg
        '
        Me.ClientSize = New System.Drawing.Size(546, 183)
        Me.Controls.Add(Me.buttonOK)
        Me.Controls.Add(Me.buttonCancel)
        Me.Controls.Add(Me.panel1)
        Me.Location = New System.Drawing.Point(50, 100)
        Me.Text = "Frequency Configuration"

    End Sub
#End Region

End Class
End Namespace
