/*
 * Lets the user view and edit six integer settings kept as static fields on Form1. On load, the
 * text boxes are filled from those fields, and they are locked when Form1.ReadOnlyForm is set. On
 * OK, the six boxes are parsed and written back, and then Form1.setOK is raised so Form1 can tell
 * the edit was confirmed.
 */
using System;

using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace I8080
{
	public class FormSetFreqConfig : System.Windows.Forms.Form
{
	private System.Windows.Forms.Label label1;
	private System.Windows.Forms.Label label2;
	private System.Windows.Forms.TextBox textBoxAutoTT;
	private System.Windows.Forms.TextBox textBoxAutoVV;
	private System.Windows.Forms.Panel panel1;
	private System.Windows.Forms.Label label3;
	private System.Windows.Forms.TextBox textBoxLowTT;
	private System.Windows.Forms.Label label4;
	private System.Windows.Forms.TextBox textBoxLowVV;
	private System.Windows.Forms.TextBox textBoxHighTT;
	private System.Windows.Forms.TextBox textBoxHighVV;
	private System.Windows.Forms.Label label5;
	private System.Windows.Forms.Button buttonOK;
	private System.Windows.Forms.Button buttonCancel;
	private System.Windows.Forms.Label label6;

	public FormSetFreqConfig()
	{
		InitializeComponent();
	}

	/// <summary>
	/// Only forwards to the base class, since no components container is created here.
	/// </summary>
	protected override void Dispose( bool disposing )
	{
		base.Dispose( disposing );
	}

	#region Windows Form Designer generated code

	private void InitializeComponent() {
		this.label1 = new System.Windows.Forms.Label();
		this.label2 = new System.Windows.Forms.Label();
		this.textBoxAutoTT = new System.Windows.Forms.TextBox();
		this.textBoxAutoVV = new System.Windows.Forms.TextBox();
		this.panel1 = new System.Windows.Forms.Panel();
		this.label3 = new System.Windows.Forms.Label();
		this.textBoxLowTT = new System.Windows.Forms.TextBox();
		this.label4 = new System.Windows.Forms.Label();
		this.textBoxLowVV = new System.Windows.Forms.TextBox();
		this.textBoxHighTT = new System.Windows.Forms.TextBox();
		this.textBoxHighVV = new System.Windows.Forms.TextBox();
		this.label5 = new System.Windows.Forms.Label();
		this.label6 = new System.Windows.Forms.Label();
		this.buttonOK = new System.Windows.Forms.Button();
		this.buttonCancel = new System.Windows.Forms.Button();
		//
		// label1
		//
		this.label1.Location = new System.Drawing.Point(8, 24);
		this.label1.Size = new System.Drawing.Size(48, 16);
		this.label1.Text = "AutoTT";
		//
		// label2
		//
		this.label2.Location = new System.Drawing.Point(8, 64);
		this.label2.Size = new System.Drawing.Size(48, 16);
		this.label2.Text = "AutoVV";
		//
		// textBoxAutoTT
		//
		this.textBoxAutoTT.Location = new System.Drawing.Point(64, 24);
		this.textBoxAutoTT.Text = "";
		//
		// textBoxAutoVV
		//
		this.textBoxAutoVV.Location = new System.Drawing.Point(64, 64);
		this.textBoxAutoVV.Text = "";
		//
		// panel1
		//
		this.panel1.BackColor = System.Drawing.Color.Aqua;
		this.panel1.Controls.Add(this.label1);
		this.panel1.Controls.Add(this.textBoxAutoTT);
		this.panel1.Controls.Add(this.label2);
		this.panel1.Controls.Add(this.textBoxAutoVV);
		this.panel1.Controls.Add(this.label3);
		this.panel1.Controls.Add(this.textBoxLowTT);
		this.panel1.Controls.Add(this.label4);
		this.panel1.Controls.Add(this.textBoxLowVV);
		this.panel1.Controls.Add(this.textBoxHighTT);
		this.panel1.Controls.Add(this.textBoxHighVV);
		this.panel1.Controls.Add(this.label5);
		this.panel1.Controls.Add(this.label6);
		this.panel1.Location = new System.Drawing.Point(16, 16);
		this.panel1.Size = new System.Drawing.Size(512, 120);
		//
		// label3
		//
		this.label3.Location = new System.Drawing.Point(176, 24);
		this.label3.Size = new System.Drawing.Size(48, 16);
		this.label3.Text = "LowTT";
		//
		// textBoxLowTT
		//
		this.textBoxLowTT.Location = new System.Drawing.Point(232, 24);
		this.textBoxLowTT.Text = "";
		//
		// label4
		//
		this.label4.Location = new System.Drawing.Point(176, 64);
		this.label4.Size = new System.Drawing.Size(48, 16);
		this.label4.Text = "LowVV";
		//
		// textBoxLowVV
		//
		this.textBoxLowVV.Location = new System.Drawing.Point(232, 64);
		this.textBoxLowVV.Text = "";
		//
		// textBoxHighTT
		//
		this.textBoxHighTT.Location = new System.Drawing.Point(400, 24);
		this.textBoxHighTT.Text = "";
		//
		// textBoxHighVV
		//
		this.textBoxHighVV.Location = new System.Drawing.Point(400, 64);
		this.textBoxHighVV.Text = "";
		//
		// label5
		//
		this.label5.Location = new System.Drawing.Point(344, 64);
		this.label5.Size = new System.Drawing.Size(48, 16);
		this.label5.Text = "HighVV";
		//
		// label6
		//
		this.label6.Location = new System.Drawing.Point(344, 24);
		this.label6.Size = new System.Drawing.Size(48, 16);
		this.label6.Text = "HighTT";
		//
		// buttonOK
		//
		this.buttonOK.Location = new System.Drawing.Point(256, 152);
		this.buttonOK.Size = new System.Drawing.Size(104, 24);
		this.buttonOK.Text = "OK";
		this.buttonOK.Click += new System.EventHandler(this.buttonOK_Click);
		//
		// buttonCancel
		//
		this.buttonCancel.Location = new System.Drawing.Point(376, 152);
		this.buttonCancel.Size = new System.Drawing.Size(104, 24);
		this.buttonCancel.Text = "Cancel";
		this.buttonCancel.Click += new System.EventHandler(this.buttonCancel_Click);
		//
		// FormSetFreqConfig
		//
		this.ClientSize = new System.Drawing.Size(546, 183);
		this.Controls.Add(this.buttonOK);
		this.Controls.Add(this.panel1);
		this.Controls.Add(this.buttonCancel);
		this.Location = new System.Drawing.Point(50, 100);
		this.Text = "Frequency Configuration";
		this.Load += new System.EventHandler(this.FormSetFreqConfig_Load);
	}
	#endregion

	/// <summary>
	/// Runs once when the form loads, so values changed on Form1 after that point are not reflected
	/// until the dialog is opened again.
	/// </summary>
	private void FormSetFreqConfig_Load(object sender, System.EventArgs e) {
		this.textBoxAutoTT.Text = Form1.AutoTT.ToString();
		this.textBoxAutoVV.Text = Form1.AutoVV.ToString();
		this.textBoxLowTT.Text = Form1.LowTT.ToString();
		this.textBoxLowVV.Text = Form1.LowVV.ToString();
		this.textBoxHighTT.Text = Form1.HighTT.ToString();
		this.textBoxHighVV.Text = Form1.HighVV.ToString();

		// In read-only mode Cancel is hidden and OK becomes the only way out; buttonOK_Click then
		// skips parsing and just closes.
		if (Form1.ReadOnlyForm) {
			this.textBoxAutoTT.ReadOnly = true;
			this.textBoxAutoVV.ReadOnly = true;
			this.textBoxLowTT.ReadOnly = true;
			this.textBoxLowVV.ReadOnly = true;
			this.textBoxHighTT.ReadOnly = true;
			this.textBoxHighVV.ReadOnly = true;
			this.buttonCancel.Visible=false;
		}
	}
	private void buttonOK_Click(object sender, System.EventArgs e) {
		if (!Form1.ReadOnlyForm) {
		// Each value must parse as a 16-bit integer (-32768 to 32767). Empty, non-numeric or
		// out-of-range text throws here; a note then says so, setOK stays unset and the dialog
		// stays open. Form1 reads the card again before each opening, so fields written before
		// the throw are never sent.
		try {
			Form1.AutoTT = Convert.ToInt16(this.textBoxAutoTT.Text);
			Form1.AutoVV = Convert.ToInt16(this.textBoxAutoVV.Text);
			Form1.LowTT = Convert.ToInt16(this.textBoxLowTT.Text);
			Form1.LowVV = Convert.ToInt16(this.textBoxLowVV.Text);
			Form1.HighTT = Convert.ToInt16(this.textBoxHighTT.Text);
			Form1.HighVV = Convert.ToInt16(this.textBoxHighVV.Text);
		} catch (Exception ex) when (ex is FormatException || ex is OverflowException) {
			MessageBox.Show(ex.Message, "Note", MessageBoxButtons.OK, MessageBoxIcon.Error);
			return;
		}
		// Reached only after all six parses succeed, so setOK never signals a partial update.
		Form1.setOK = true;
		}

		// Closes in read-only mode or after a successful write; a parse error has already returned
		// above.
		this.Close();
	}
	/// <summary>
	/// Closes without touching any Form1 field or setOK.
	/// </summary>
	private void buttonCancel_Click(object sender, System.EventArgs e) {
		this.Close();
	}
}
}
