Partial Class fmDlg2
	Inherits System.Windows.Forms.Form
	Friend WithEvents panel1 As System.Windows.Forms.Panel
	Friend WithEvents label1 As System.Windows.Forms.Label
	Friend WithEvents radioButton1 As System.Windows.Forms.RadioButton
	Friend WithEvents radioButton2 As System.Windows.Forms.RadioButton
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents panel3 As System.Windows.Forms.Panel
	Friend WithEvents label3 As System.Windows.Forms.Label
	Friend WithEvents textBox1 As System.Windows.Forms.TextBox
	Friend WithEvents panel2 As System.Windows.Forms.Panel
	Friend WithEvents radioButton3 As System.Windows.Forms.RadioButton
	Friend WithEvents radioButton4 As System.Windows.Forms.RadioButton
	Friend WithEvents label2 As System.Windows.Forms.Label
	Friend WithEvents btnOK As System.Windows.Forms.Button

	Overrides Protected Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub
	''' <summary>
	''' Required method for Designer support - do not modify
	''' the contents of this method with the code editor.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()>  _
	Private Sub InitializeComponent()
		Me.panel1 = New System.Windows.Forms.Panel
		Me.label1 = New System.Windows.Forms.Label
		Me.radioButton1 = New System.Windows.Forms.RadioButton
		Me.radioButton2 = New System.Windows.Forms.RadioButton
		Me.btnCancel = New System.Windows.Forms.Button
		Me.panel3 = New System.Windows.Forms.Panel
		Me.label3 = New System.Windows.Forms.Label
		Me.textBox1 = New System.Windows.Forms.TextBox
		Me.panel2 = New System.Windows.Forms.Panel
		Me.radioButton3 = New System.Windows.Forms.RadioButton
		Me.radioButton4 = New System.Windows.Forms.RadioButton
		Me.label2 = New System.Windows.Forms.Label
		Me.btnOK = New System.Windows.Forms.Button
		Me.panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.label1, Me.radioButton1, Me.radioButton2})
		Me.panel1.Location = New System.Drawing.Point(16, 6)
		Me.panel1.Size = New System.Drawing.Size(168, 120)
		Me.label1.Location = New System.Drawing.Point(16, 16)
		Me.label1.Size = New System.Drawing.Size(120, 16)
		Me.label1.Text = "X-axis"
		Me.radioButton1.Location = New System.Drawing.Point(16, 48)
		Me.radioButton1.Size = New System.Drawing.Size(120, 20)
		Me.radioButton1.Text = "Normal Dir"
		Me.radioButton2.Location = New System.Drawing.Point(16, 88)
		Me.radioButton2.Size = New System.Drawing.Size(120, 20)
		Me.radioButton2.Text = "Reverse Dir"
		Me.btnCancel.Location = New System.Drawing.Point(224, 198)
		Me.btnCancel.Size = New System.Drawing.Size(88, 20)
		Me.btnCancel.Text = "Cancel"
		Me.panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.label3, Me.textBox1})
		Me.panel3.Location = New System.Drawing.Point(16, 126)
		Me.panel3.Size = New System.Drawing.Size(352, 48)
		Me.panel3.Visible = False
		Me.label3.Location = New System.Drawing.Point(8, 16)
		Me.label3.Size = New System.Drawing.Size(160, 20)
		Me.label3.Text = "Pulse number (+- 2^31-1)"
		Me.textBox1.Location = New System.Drawing.Point(176, 16)
		Me.textBox1.Size = New System.Drawing.Size(112, 22)
		Me.textBox1.Text = ""
		Me.panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.radioButton3, Me.radioButton4, Me.label2})
		Me.panel2.Location = New System.Drawing.Point(200, 6)
		Me.panel2.Size = New System.Drawing.Size(168, 120)
		Me.radioButton3.Location = New System.Drawing.Point(32, 48)
		Me.radioButton3.Size = New System.Drawing.Size(120, 20)
		Me.radioButton3.Text = "Normal Dir"
		Me.radioButton4.Location = New System.Drawing.Point(32, 88)
		Me.radioButton4.Size = New System.Drawing.Size(120, 20)
		Me.radioButton4.Text = "Reverse Dir"
		Me.label2.Location = New System.Drawing.Point(16, 16)
		Me.label2.Size = New System.Drawing.Size(120, 16)
		Me.label2.Text = "Y-axis"
		Me.btnOK.Location = New System.Drawing.Point(72, 198)
		Me.btnOK.Size = New System.Drawing.Size(88, 20)
		Me.btnOK.Text = "OK"
		Me.ClientSize = New System.Drawing.Size(384, 225)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.panel1, Me.btnCancel, Me.panel3, Me.panel2, Me.btnOK})
		Me.Location = New System.Drawing.Point(120, 90)
		Me.Text = "fmDlg2"
	End Sub

End Class
