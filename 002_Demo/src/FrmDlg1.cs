/*
 * Defines a small Windows Forms dialog whose only control, an OK button, closes the form when
 * clicked.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
namespace Demo {
	public class FrmDlg1 : System.Windows.Forms.Form {
		private System.Windows.Forms.Button button1;
		public FrmDlg1() {
			InitializeComponent();
		}
		protected override void Dispose( bool disposing ) {
			base.Dispose(disposing);
		}
		private void InitializeComponent() {
			button1 = new System.Windows.Forms.Button();
			button1.Location = new System.Drawing.Point(288,184);
			button1.Text = "OK";
			button1.Click += new System.EventHandler(button1_Click);
			ClientSize = new System.Drawing.Size(386,223);
			Controls.Add(button1);
			Text = "FrmDlg1";
		}
		/// <summary>
		/// Closing the form here is the dialog's only exit path besides the window frame.
		/// </summary>
		private void button1_Click(object sender, System.EventArgs e) {
			Close();
		}
	}
}
