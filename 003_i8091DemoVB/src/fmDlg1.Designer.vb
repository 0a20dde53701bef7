Partial Public Class fmDlg1
    Inherits System.Windows.Forms.Form

    Friend WithEvents textBox1 As System.Windows.Forms.TextBox
    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents radioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents radioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents textBox2 As System.Windows.Forms.TextBox
    Friend WithEvents textBox3 As System.Windows.Forms.TextBox
    Friend WithEvents textBox4 As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.textBox1 = New System.Windows.Forms.TextBox
        Me.panel1 = New System.Windows.Forms.Panel
        Me.label5 = New System.Windows.Forms.Label
        Me.radioButton1 = New System.Windows.Forms.RadioButton
        Me.radioButton2 = New System.Windows.Forms.RadioButton
        Me.label1 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.label2 = New System.Windows.Forms.Label
        Me.label3 = New System.Windows.Forms.Label
        Me.label4 = New System.Windows.Forms.Label
        Me.textBox2 = New System.Windows.Forms.TextBox
        Me.textBox3 = New System.Windows.Forms.TextBox
        Me.textBox4 = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        '
        'textBox1
        '
        Me.textBox1.Location = New System.Drawing.Point(260, 14)
        Me.textBox1.Text = ""
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.label5)
        Me.panel1.Controls.Add(Me.radioButton1)
        Me.panel1.Controls.Add(Me.radioButton2)
        Me.panel1.Location = New System.Drawing.Point(12, 134)
        Me.panel1.Size = New System.Drawing.Size(360, 40)
        Me.panel1.Visible = False
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(24, 8)
        Me.label5.Size = New System.Drawing.Size(112, 20)
        Me.label5.Text = "Which direction"
        '
        'radioButton1
        '
        Me.radioButton1.Location = New System.Drawing.Point(136, 8)
        Me.radioButton1.Text = "CW"
        '
        'radioButton2
        '
        Me.radioButton2.Location = New System.Drawing.Point(256, 8)
        Me.radioButton2.Text = "CCW"
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(28, 14)
        Me.label1.Size = New System.Drawing.Size(224, 20)
        Me.label1.Text = "DDA cycle (1~254)"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(92, 190)
        Me.btnOK.Size = New System.Drawing.Size(88, 20)
        Me.btnOK.Text = "OK"
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(28, 46)
        Me.label2.Size = New System.Drawing.Size(224, 24)
        Me.label2.Text = "AD acceleratio/deceleration(1~254)"
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(28, 78)
        Me.label3.Size = New System.Drawing.Size(224, 20)
        Me.label3.Text = "LSP low speed (1~254)"
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(28, 110)
        Me.label4.Size = New System.Drawing.Size(224, 20)
        Me.label4.Text = "HSP high speed (LSP~2040)"
        '
        'textBox2
        '
        Me.textBox2.Location = New System.Drawing.Point(260, 46)
        Me.textBox2.Text = ""
        '
        'textBox3
        '
        Me.textBox3.Location = New System.Drawing.Point(260, 78)
        Me.textBox3.Text = ""
        '
        'textBox4
        '
        Me.textBox4.Location = New System.Drawing.Point(260, 110)
        Me.textBox4.Text = ""
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(228, 190)
        Me.btnCancel.Size = New System.Drawing.Size(88, 20)
        Me.btnCancel.Text = "Cancel"
        '
        'fmDlg1
        '
        Me.ClientSize = New System.Drawing.Size(384, 225)
        Me.Controls.Add(Me.textBox1)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.textBox2)
        Me.Controls.Add(Me.textBox3)
        Me.Controls.Add(Me.textBox4)
        Me.Controls.Add(Me.btnCancel)
        Me.Location = New System.Drawing.Point(120, 90)
        Me.Text = "fmDlg1"

    End Sub 'InitializeComponent

End Class
