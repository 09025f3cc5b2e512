/*
 * An otherwise empty Windows Forms control whose constructor sets up its component container and
 * then draws a fixed dark-blue line of text at the top-left of the whole screen; painting adds
 * nothing beyond the base control.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace TaldaNix
{
	public class AICustomControl : System.Windows.Forms.Control
	{
		private System.ComponentModel.IContainer components;
		[DllImport("User32", CharSet = CharSet.Auto, SetLastError = true, ExactSpelling = true)]
		public static extern int GetDC(int hWnd);
		[DllImport("User32", CharSet = CharSet.Auto, SetLastError = true, ExactSpelling = true)]
		private static extern int ReleaseDC(int hWnd, int hDC);
		[DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try
			{

				// Owned components are released only on an explicit dispose, and the finally block
				// still lets the base control free its resources if that release throws.
				if (disposing && components != null)
				{
					components.Dispose();
				}

			}
			finally
			{
				base.Dispose(disposing);
			}
		}

		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			components = new System.ComponentModel.Container();
		}
		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
		}

		private void LinkMe()
		{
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

		public AICustomControl()
		{
			InitializeComponent();
			LinkMe();
		}
	}

}
