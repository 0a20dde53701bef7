Namespace I8080
Public Class FormFreqConfigDlg
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '
        ' This call is required by the Windows Form Designer.
        '
        InitializeComponent()
    End Sub

    Private Sub FormFreqConfigDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        textBoxAutoTT.Text = Form1.AutoTT.ToString()
        textBoxAutoVV.Text = Form1.AutoVV.ToString()
        textBoxLowTT.Text = Form1.LowTT.ToString()
        textBoxLowVV.Text = Form1.LowVV.ToString()
        textBoxHighTT.Text = Form1.HighTT.ToString()
        textBoxHighVV.Text = Form1.HighVV.ToString()

        If (Form1.ReadOnlyForm) Then
            textBoxAutoTT.ReadOnly = True
            textBoxAutoVV.ReadOnly = True
            textBoxLowTT.ReadOnly = True
            textBoxLowVV.ReadOnly = True
            textBoxHighTT.ReadOnly = True
            textBoxHighVV.ReadOnly = True
            ' With Cancel hidden, OK is the only button, and it closes without writing back.
            buttonCancel.Visible = False
        End If

    End Sub

    Private Sub buttonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonOK.Click
        If (Not Form1.ReadOnlyForm) Then
            ' Convert.ToInt16 throws on empty or non-numeric text and outside -32768 to 32767;
            ' a note then says so and the dialog stays open with setOK unset. Form1 reads the
            ' card again before each opening, so fields written before the throw are never sent.
            Try
                Form1.AutoTT = Convert.ToInt16(textBoxAutoTT.Text)
                Form1.AutoVV = Convert.ToInt16(textBoxAutoVV.Text)
                Form1.LowTT = Convert.ToInt16(textBoxLowTT.Text)
                Form1.LowVV = Convert.ToInt16(textBoxLowVV.Text)
                Form1.HighTT = Convert.ToInt16(textBoxHighTT.Text)
                Form1.HighVV = Convert.ToInt16(textBoxHighVV.Text)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                MessageBox.Show(ex.Message, "Note", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            ' Reached only after all six conversions succeed.
            Form1.setOK = True
        End If
        Me.Close()
    End Sub

    Private Sub buttonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
