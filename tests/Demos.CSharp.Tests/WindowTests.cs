using System.Linq;
using System.Windows.Forms;
using NUnit.Framework;

namespace Demos.CSharp.Tests
{
	/// <summary>
	/// The C# parts' jobs: UpCount1's layout-only window opens with its controls in view, and
	/// FrmDlg1 closes when OK is pressed.
	/// </summary>
	public class WindowTests
	{
		[Test]
		public void UpCount1WindowOpensWithEveryControlInView()
		{
			using (var form = new UpCount1.Form1())
			{
				form.Show();
				Assert.That(form.Text, Is.EqualTo("UpCount1 I8080 Demo for Wincon8000"));
				Assert.That(form.Controls.Count, Is.EqualTo(38));
				Assert.That(form.Controls.OfType<TextBox>().Select(box => box.Text), Has.Member("03"));
				Assert.That(form.Controls.Cast<Control>().Where(c => !form.ClientRectangle.Contains(c.Bounds)), Is.Empty);
			}
		}

		[Test]
		public void FrmDlg1ClosesOnOk()
		{
			var dialog = new Demo.FrmDlg1();
			dialog.Show();
			dialog.Controls.OfType<Button>().Single(button => button.Text == "OK").PerformClick();
			Assert.That(dialog.IsDisposed, Is.True);
		}
	}
}
