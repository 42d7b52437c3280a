/*
 * Shows a modal message box with an OK button and a fixed caption, one helper each for the
 * warning, information and error icons; each call blocks until the user closes the box.
 */
using System.Windows.Forms;

namespace GarlaVik
{
public static class Common
{
	static public void MessageBoxWarning(string message)
	{
		System.Windows.Forms.MessageBox.Show(message,"PKPM施工软件", MessageBoxButtons.OK, MessageBoxIcon.Warning);
	}
	static public void MessageBoxInfo(string message)
	{
		System.Windows.Forms.MessageBox.Show(message,"PKPM施工软件", MessageBoxButtons.OK, MessageBoxIcon.Information);
	}
	static public void MessageBoxError(string message)
	{
		System.Windows.Forms.MessageBox.Show(message,"PKPM施工软件", MessageBoxButtons.OK, MessageBoxIcon.Error);
	}	

}
}
