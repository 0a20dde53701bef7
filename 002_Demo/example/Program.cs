using System.Windows.Forms;

namespace Demo.Example
{
	/// <summary>
	/// Shows how another program opens the FrmDlg1 dialog.
	/// </summary>
	static class Program
	{
		static void Main() => new FrmDlg1().ShowDialog();
	}
}
