' A single dialog serves several I-8091 commands, chosen by fmMain.cmdNo. On load it retitles and
' relabels its controls and shows or hides panels. It also pre-checks the radio buttons and fills
' the text box from values already held in fmMain. OK writes the choices back into those same
' fmMain fields for the same command, sets fmMain.btnOK to True and closes. Cancel closes without
' writing anything, so fmMain.cmdNo must hold the command before the form loads and stay unchanged
' until OK is pressed.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class fmDlg2
	Public Sub New()
		MyBase.New()

		'
		' Required for Windows Form Designer support
		'
		InitializeComponent()
	End Sub

	''' <summary>
	''' Closes without touching fmMain.btnOK or any stored setting, so only a successful OK reports
	''' a choice back.
	''' </summary>
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Each case relabels the shared controls for one command. Case Else keeps the designer's texts
	''' and checks.
	''' </summary>
	Private Sub fmDlg2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Select Case fmMain.cmdNo
			Case fmMain.i8091_Set_Defdir
				Me.Text = "I-8091 Set DefDir"
				' Any stored value other than NORMAL shows as the second button. For example,
				' card1_xdir = REVERSE leaves radioButton1 clear and radioButton2 checked, and an
				' unchanged OK writes REVERSE back.
				If fmMain.card1_xdir = fmMain.NORMAL Then
					radioButton1.Checked = True
				Else
					radioButton1.Checked = False
				End If
				' Setting the partner button to the opposite value keeps exactly one of each pair
				' checked, whatever state the designer left.
				radioButton2.Checked = Not radioButton1.Checked

				If fmMain.card1_ydir = fmMain.NORMAL Then
					radioButton3.Checked = True
				Else
					radioButton3.Checked = False
				End If
				radioButton4.Checked = Not radioButton3.Checked
			Case fmMain.i8091_Set_Mode
				Me.Text = "I-8091 Set Mode"
				radioButton1.Text = "CW_CCW"
				radioButton2.Text = "PULSE_DIR"
				radioButton3.Text = "CW_CCW"
				radioButton4.Text = "PULSE_DIR"
				' For example, card1_xmode = PULSE_DIR checks radioButton2. OK then maps the
				' unchecked radioButton1 back to PULSE_DIR.
				If fmMain.card1_xmode = fmMain.CW_CCW Then
					radioButton1.Checked = True
				Else
					radioButton1.Checked = False
				End If
				radioButton2.Checked = Not radioButton1.Checked

				If fmMain.card1_ymode = fmMain.CW_CCW Then
					radioButton3.Checked = True
				Else
					radioButton3.Checked = False
				End If
				radioButton4.Checked = Not radioButton3.Checked
			Case fmMain.i8091_Set_Servo_On
				Me.Text = "I-8091 Set Servo On"
				radioButton1.Text = "OFF"
				radioButton2.Text = "ON"
				radioButton3.Text = "OFF"
				radioButton4.Text = "ON"
				' Only OFF_ selects the OFF button; any other stored value shows as ON.
				If fmMain.card1_xson = fmMain.OFF_ Then
					radioButton1.Checked = True
				Else
					radioButton1.Checked = False
				End If
				radioButton2.Checked = Not radioButton1.Checked

				If fmMain.card1_yson = fmMain.OFF_ Then
					radioButton3.Checked = True
				Else
					radioButton3.Checked = False
				End If
				radioButton4.Checked = Not radioButton3.Checked
			Case fmMain.i8091_Set_Nc
				Me.Text = "I-8091 Set NC"
				label1.Text = "Normal Close Mode"
				radioButton1.Text = "OFF"
				radioButton2.Text = "ON"
				' btnOK reads only radioButton1 for this command, so panel2 is hidden.
				panel2.Visible = False

				If fmMain.card1_NCmode = fmMain.OFF_ Then
					radioButton1.Checked = True
				Else
					radioButton1.Checked = False
				End If
				radioButton2.Checked = Not radioButton1.Checked
			' Unlike the settings commands above, these axis-only commands pre-check neither axis
			' button.
			Case fmMain.i8091_Slow_Stop
				Me.Text = "I-8091 Slow Stop"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				panel2.Visible = False
			Case fmMain.i8091_Slow_Down
				Me.Text = "I-8091 Slow Down"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				panel2.Visible = False
			Case fmMain.i8091_Lsp_Org
				Me.Text = "I-8091 LSP ORG"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				panel2.Visible = False
			Case fmMain.i8091_Hsp_Org
				Me.Text = "I-8091 HSP ORG"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				panel2.Visible = False
			Case fmMain.i8091_Lsp_Pulse_Move
				Me.Text = "I-8091 LSP Pulse Move"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				' panel3 is shown with the stored pulse count as its starting text. label3 keeps
				' its designer text here, unlike the CSP case.
				panel3.Visible = True
				panel2.Visible = False
				textBox1.Text = fmMain.pulse
			Case fmMain.i8091_Hsp_Pulse_Move
				Me.Text = "I-8091 HSP Pulse Move"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				panel3.Visible = True
				panel2.Visible = False
				textBox1.Text = fmMain.pulse
			Case fmMain.i8091_Lsp_Move
				Me.Text = "I-8091 Lsp Move"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				label2.Text = "Which direction"
				radioButton3.Text = "CW"
				radioButton4.Text = "CCW"
				' Only the direction is preset from fmMain.dir; a value other than CW shows as
				' CCW.
				If fmMain.dir = fmMain.CW Then
					radioButton3.Checked = True
				Else
					radioButton3.Checked = False
				End If
				radioButton4.Checked = Not radioButton3.Checked
			Case fmMain.i8091_Hsp_Move
				Me.Text = "I-8091 Hsp Move"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				label2.Text = "Which direction"
				radioButton3.Text = "CW"
				radioButton4.Text = "CCW"
				If fmMain.dir = fmMain.CW Then
					radioButton3.Checked = True
				Else
					radioButton3.Checked = False
				End If
				radioButton4.Checked = Not radioButton3.Checked
			Case fmMain.i8091_Csp_Move
				Me.Text = "I-8091 CSP Move"
				label1.Text = "Which axis"
				radioButton1.Text = "X axis"
				radioButton2.Text = "Y axis"
				label2.Text = "Which direction"
				radioButton3.Text = "CW"
				radioButton4.Text = "CCW"
				If fmMain.dir = fmMain.CW Then
					radioButton3.Checked = True
				Else
					radioButton3.Checked = False
				End If
				radioButton4.Checked = Not radioButton3.Checked
				' Only the constant-speed move reuses panel3 for a speed. Lsp Move and Hsp Move
				' leave it hidden.
				panel3.Visible = True
				label3.Text = "constant speed (0~2040)"
				textBox1.Text = fmMain.speed
			Case Else
		End Select
	End Sub

	''' <summary>
	''' Reads back only the controls the load handler set up for the same cmdNo, using the same
	''' button-to-value pairing in both directions.
	''' </summary>
	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		' Only FormatException and OverflowException are caught; any other exception leaves this
		' handler uncaught.
		Try
		Select Case fmMain.cmdNo
			Case fmMain.i8091_Set_Defdir
				' radioButton1 maps to NORMAL; every other state, including neither checked,
				' stores REVERSE.
				If radioButton1.Checked = True Then
					fmMain.card1_xdir = fmMain.NORMAL
				Else
					fmMain.card1_xdir = fmMain.REVERSE
				End If

				If radioButton3.Checked = True Then
					fmMain.card1_ydir = fmMain.NORMAL
				Else
					fmMain.card1_ydir = fmMain.REVERSE
				End If
			Case fmMain.i8091_Set_Mode
				If radioButton1.Checked = True Then
					fmMain.card1_xmode = fmMain.CW_CCW
				Else
					fmMain.card1_xmode = fmMain.PULSE_DIR
				End If

				If radioButton3.Checked = True Then
					fmMain.card1_ymode = fmMain.CW_CCW
				Else
					fmMain.card1_ymode = fmMain.PULSE_DIR
				End If
			Case fmMain.i8091_Set_Servo_On
				' radioButton1 is labelled OFF for this command, so checked means OFF_ and
				' anything else stores ON_.
				If radioButton1.Checked = True Then
					fmMain.card1_xson = fmMain.OFF_
				Else
					fmMain.card1_xson = fmMain.ON_
				End If

				If radioButton3.Checked = True Then
					fmMain.card1_yson = fmMain.OFF_
				Else
					fmMain.card1_yson = fmMain.ON_
				End If
			Case fmMain.i8091_Set_Nc
				If radioButton1.Checked = True Then
					fmMain.card1_NCmode = fmMain.OFF_
				Else
					fmMain.card1_NCmode = fmMain.ON_
				End If
			' No axis button is pre-checked for these commands, so if neither is chosen,
			' fmMain.axis keeps its earlier value.
			Case fmMain.i8091_Lsp_Org, fmMain.i8091_Hsp_Org, fmMain.i8091_Slow_Down, fmMain.i8091_Slow_Stop
				If radioButton1.Checked = True Then
					fmMain.axis = fmMain.X_axis
				End If
				If radioButton2.Checked = True Then
					fmMain.axis = fmMain.Y_axis
				End If
			Case fmMain.i8091_Lsp_Pulse_Move, fmMain.i8091_Hsp_Pulse_Move
				If radioButton1.Checked = True Then
					fmMain.axis = fmMain.X_axis
				End If
				If radioButton2.Checked = True Then
					fmMain.axis = fmMain.Y_axis
				End If
				' Convert.ToInt32 throws on empty, non-numeric or out-of-Int32 text. A note
				' then says so, the dialog stays open and fmMain.btnOK is not set. fmMain
				' clears axis before each opening, so an axis stored before the throw is unused.
				fmMain.pulse = Convert.ToInt32(textBox1.Text)
			Case fmMain.i8091_Lsp_Move, fmMain.i8091_Hsp_Move
				If radioButton1.Checked = True Then
					fmMain.axis = fmMain.X_axis
				End If
				If radioButton2.Checked = True Then
					fmMain.axis = fmMain.Y_axis
				End If
				' Direction falls to CCW whenever radioButton3 is not checked.
				If radioButton3.Checked = True Then
					fmMain.dir = fmMain.CW
				Else
					fmMain.dir = fmMain.CCW
				End If
			Case fmMain.i8091_Csp_Move
				' The speed is converted and checked against its label before anything is
				' stored: text that Convert.ToInt32 rejects, or a speed outside 0~2040,
				' throws before fmMain.btnOK is set.
				Dim cspSpeed As Integer = Convert.ToInt32(textBox1.Text)
				' Example: text "2100" converts, fails the range test, and the thrown message is
				' label3's text "constant speed (0~2040)". Text "-5" fails the same way, while
				' "2040" passes.
				If cspSpeed < 0 Or cspSpeed > 2040 Then Throw New OverflowException(label3.Text)
				If radioButton1.Checked = True Then
					fmMain.axis = fmMain.X_axis
				End If
				If radioButton2.Checked = True Then
					fmMain.axis = fmMain.Y_axis
				End If
				If radioButton3.Checked = True Then
					fmMain.dir = fmMain.CW
				Else
					fmMain.dir = fmMain.CCW
				End If
				' Speed is stored only after the range check, so a rejected entry never overwrites
				' fmMain.speed.
				fmMain.speed = cspSpeed
			Case Else
		End Select
		Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
			' The note is titled with the dialog's caption. Exit Sub keeps the form open for
			' correction and skips setting fmMain.btnOK.
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
			Exit Sub
		End Try

		' Reached for every cmdNo without a caught exception, including commands that fall to Case
		' Else.
		fmMain.btnOK = True
		Me.Close()
	End Sub

End Class
