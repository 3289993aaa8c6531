/*
 * Checks that clicking btnGravar on TelaPrincipal saves the text typed into txtEvidencias as RTF
 * to the file chosen in the modal dialog, which a polling timer fills in and confirms.
 */
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Xunit;

public class EditorTests
{
	[Fact]
	public void SaveWritesTheTypedEvidenceAsRtf()
	{
		var file = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".doc");
		using (var form = new Auditor.TelaPrincipal())
		using (var timer = new Timer { Interval = 50 })
		{
			form.Show();
			form.Controls.Find("txtEvidencias", true)[0].Text = "Order PO1 checked";
			// The save dialog is answered from inside its modal loop: the file name box has the focus.
			timer.Tick += (s, e) =>
			{
				var dialog = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Modal);
				// Until the dialog opens, each 50 ms tick just returns and polling continues.
				if (dialog == null) return;
				timer.Stop();
				dialog.ActiveControl.Text = file;
				dialog.Controls.OfType<Button>().First(b => b.Text == "Save").PerformClick();
			};
			timer.Start();
			((Button)form.Controls.Find("btnGravar", true)[0]).PerformClick();
		}
		var saved = File.ReadAllText(file);
		Assert.StartsWith(@"{\rtf", saved);
		Assert.Contains("Order PO1 checked", saved);
	}
}
