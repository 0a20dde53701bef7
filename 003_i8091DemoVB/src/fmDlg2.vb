Imports System.ComponentModel
Imports System.Windows.Forms

''' <summary>
''' Dialog driven by fmMain.cmdNo. Load fills the four shared radio buttons from fmMain fields,
''' and OK writes the choices back. Within each panel, the first button stands for 0 and the
''' second for any other value.
''' </summary>
Public Class fmDlg2
	Public Sub New()
		MyBase.New()

		'
		' Required for Windows Form Designer support
		'
		InitializeComponent()
	End Sub

	''' <summary>
	''' Closes without touching any fmMain value.
	''' </summary>
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub

	Private Sub fmDlg2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Select Case fmMain.cmdNo
			Case 3
				Me.Text = "I-8091 Set DefDir"
				' Any nonzero stored value selects the second button. OK always writes 1 for
				' it, so values other than 0 and 1 collapse to 1.
				If fmMain.card1_xdir = 0 Then
					radioButton1.Checked = True
				Else
					radioButton1.Checked = False
				End If
				' Set explicitly so the pair stays consistent even when radioButton1 is being
				' unchecked.
				radioButton2.Checked = Not radioButton1.Checked

				If fmMain.card1_ydir = 0 Then
					radioButton3.Checked = True
				Else
					radioButton3.Checked = False
				End If
				radioButton4.Checked = Not radioButton3.Checked
			Case 4
				Me.Text = "I-8091 Set Mode"
				radioButton1.Text = "CW_CCW"
				radioButton2.Text = "PULSE_DIR"
				radioButton3.Text = "CW_CCW"
				radioButton4.Text = "PULSE_DIR"
				If fmMain.card1_xmode = 0 Then
					radioButton1.Checked = True
				Else
					radioButton1.Checked = False
				End If
				radioButton2.Checked = Not radioButton1.Checked

				If fmMain.card1_ymode = 0 Then
					radioButton3.Checked = True
				Else
					radioButton3.Checked = False
				End If
				radioButton4.Checked = Not radioButton3.Checked
			Case 5
				Me.Text = "I-8091 Set Servo On"
				radioButton1.Text = "OFF"
				radioButton2.Text = "ON"
				radioButton3.Text = "OFF"
				radioButton4.Text = "ON"
				If fmMain.card1_xson = 0 Then
					radioButton1.Checked = True
				Else
					radioButton1.Checked = False
				End If
				radioButton2.Checked = Not radioButton1.Checked

				If fmMain.card1_yson = 0 Then
					radioButton3.Checked = True
				Else
					radioButton3.Checked = False
				End If
				radioButton4.Checked = Not radioButton3.Checked
			Case 6
				Me.Text = "I-8091 Set NC"
				label1.Text = "Normal Close Mode"
				radioButton1.Text = "OFF"
				radioButton2.Text = "ON"
				' NC mode is a single setting, so the Y-axis panel is hidden.
				panel2.Visible = False

				If fmMain.card1_NCmode = 0 Then
					radioButton1.Checked = True
				Else
					radioButton1.Checked = False
				End If
				radioButton2.Checked = Not radioButton1.Checked
			Case 22
				Me.Text = "I-8091 Slow Stop"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				panel2.Visible = False
			Case 21
				Me.Text = "I-8091 Slow Down"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				panel2.Visible = False
			Case 19
				Me.Text = "I-8091 LSP ORG"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				panel2.Visible = False
			Case 20
				Me.Text = "I-8091 HSP ORG"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				panel2.Visible = False
			Case 14
				Me.Text = "I-8091 LSP Pulse Move"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				panel3.Visible = True
				panel2.Visible = False
				textBox1.Text = fmMain.pulse
			Case 15
				Me.Text = "I-8091 HSP Pulse Move"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				panel3.Visible = True
				panel2.Visible = False
				textBox1.Text = fmMain.pulse
			Case 16
				Me.Text = "I-8091 Lsp Move"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				label2.Text = "Which direction"
				radioButton3.Text = "CW"
				radioButton4.Text = "CCW"
				If fmMain.dir = 0 Then
					radioButton3.Checked = True
				Else
					radioButton3.Checked = False
				End If
				radioButton4.Checked = Not radioButton3.Checked
			Case 17
				Me.Text = "I-8091 Hsp Move"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				label2.Text = "Which direction"
				radioButton3.Text = "CW"
				radioButton4.Text = "CCW"
				If fmMain.dir = 0 Then
					radioButton3.Checked = True
				Else
					radioButton3.Checked = False
				End If
				radioButton4.Checked = Not radioButton3.Checked
			Case 18
				Me.Text = "I-8091 CSP Move"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				label2.Text = "Which direction"
				radioButton3.Text = "CW"
				radioButton4.Text = "CCW"
				If fmMain.dir = 0 Then
					radioButton3.Checked = True
				Else
					radioButton3.Checked = False
				End If
				radioButton4.Checked = Not radioButton3.Checked
				' Only the constant-speed move reuses panel3 for a speed. Commands 16 and 17
				' leave it hidden.
				panel3.Visible = True
				label3.Text = "constant speed (0~2040)"
				textBox1.Text = fmMain.speed
			Case Else
		End Select
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		Try
		Select Case fmMain.cmdNo
			Case 3
				If radioButton1.Checked = True Then
					fmMain.card1_xdir = 0
				Else
					fmMain.card1_xdir = 1
				End If

				If radioButton3.Checked = True Then
					fmMain.card1_ydir = 0
				Else
					fmMain.card1_ydir = 1
				End If
			Case 4
				If radioButton1.Checked = True Then
					fmMain.card1_xmode = 0
				Else
					fmMain.card1_xmode = 1
				End If

				If radioButton3.Checked = True Then
					fmMain.card1_ymode = 0
				Else
					fmMain.card1_ymode = 1
				End If
			Case 5
				If radioButton1.Checked = True Then
					fmMain.card1_xson = 0
				Else
					fmMain.card1_xson = 1
				End If

				If radioButton3.Checked = True Then
					fmMain.card1_yson = 0
				Else
					fmMain.card1_yson = 1
				End If
			Case 6
				If radioButton1.Checked = True Then
					fmMain.card1_NCmode = 0
				Else
					fmMain.card1_NCmode = 1
				End If
			' No axis button is pre-checked for these commands, so if neither is chosen,
			' fmMain.axis keeps its earlier value. 1 is X and 2 is Y.
			Case 19, 20, 21, 22
				If radioButton1.Checked = True Then
					fmMain.axis = 1
				End If
				If radioButton2.Checked = True Then
					fmMain.axis = 2
				End If
			Case 14, 15
				If radioButton1.Checked = True Then
					fmMain.axis = 1
				End If
				If radioButton2.Checked = True Then
					fmMain.axis = 2
				End If
				' Convert.ToInt32 throws on empty, non-numeric or out-of-Int32 text. A note
				' then says so, the dialog stays open and fmMain.btnOK is not set. fmMain
				' clears axis before each opening, so an axis stored before the throw is unused.
				fmMain.pulse = Convert.ToInt32(textBox1.Text)
			Case 16, 17
				If radioButton1.Checked = True Then
					fmMain.axis = 1
				End If
				If radioButton2.Checked = True Then
					fmMain.axis = 2
				End If
				If radioButton3.Checked = True Then
					fmMain.dir = 0
				Else
					fmMain.dir = 1
				End If
			Case 18
				' The speed is converted and checked against its label before anything is
				' stored: text that Convert.ToInt32 rejects, or a speed outside 0~2040,
				' throws before fmMain.btnOK is set.
				Dim cspSpeed As Integer = Convert.ToInt32(textBox1.Text)
				If cspSpeed < 0 Or cspSpeed > 2040 Then Throw New OverflowException(label3.Text)
				If radioButton1.Checked = True Then
					fmMain.axis = 1
				End If
				If radioButton2.Checked = True Then
					fmMain.axis = 2
				End If
				If radioButton3.Checked = True Then
					fmMain.dir = 0
				Else
					fmMain.dir = 1
				End If
				fmMain.speed = cspSpeed
			Case Else
		End Select
		Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
			Exit Sub
		End Try

		' Set only after every write above succeeds, so fmMain.btnOK being True means the
		' stored values came from this dialog. Cancel never sets it.
		fmMain.btnOK = True
		Me.Close()
	End Sub

End Class
