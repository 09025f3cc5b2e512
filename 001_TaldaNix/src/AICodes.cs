/*
 * Constructing an instance draws a fixed dark-blue line of text at the top-left of the whole
 * screen, and about returns a fixed text through its ref parameter.
 */
using System;
using System.Drawing;
using System.Runtime.InteropServices;

namespace TaldaNix
{

	public class AICodes 
	{
		[DllImport("User32", EntryPoint = "GetDC", CharSet = CharSet.Auto, SetLastError = true)]
		public static extern int GetDC(int hWnd);
		[DllImport("User32", EntryPoint = "ReleaseDC", CharSet = CharSet.Auto, SetLastError = true)]
		private static extern int ReleaseDC(int hWnd, int hDC);

		public virtual void about(ref string txt)
		{
			txt = "作者：示例工作室 陈明";
		}

		private void LinkMe()
		{
			// Window handle 0 gives the device context of the whole screen, which must be handed
			// back with ReleaseDC once drawing ends.
			int hDC = GetDC(0);
			using (Graphics Gp = Graphics.FromHdc((IntPtr)hDC))
			{
				if (Gp != null)
				{
					Gp.DrawString("Google搜索：示例工作室 第三方插件象牙宝塔", new Font("新宋体", 14), Brushes.DarkBlue, new PointF(0, 0));
				}
			}
			ReleaseDC(0, hDC);
		}

		public AICodes()
		{
			LinkMe();
		}

	}

}
