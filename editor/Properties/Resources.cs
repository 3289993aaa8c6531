// Placeholder art: the program's images are missing, so each is a blank 16x16 image embedded
// in the assembly (Properties/*.png).
using System.Drawing;

namespace Auditor.Properties
{
	internal static class Resources
	{
		internal static Bitmap Save_16x
		{
			get { return new Bitmap(typeof(Resources), "Save_16x.png"); }
		}

		internal static Bitmap ImageBrowser_16x
		{
			get { return new Bitmap(typeof(Resources), "ImageBrowser_16x.png"); }
		}
	}
}
