/*
 * Paints a bitmap supplied by the host: on each Paint, while auto-painting is on, it raises
 * makeFaceEvent for a bitmap, stretches it over the client area and disposes it, and at run time
 * it also writes a fixed text on the parent form. makeCodes only forwards its arguments to
 * attached handlers, which fill the ref lists.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

using static Microsoft.VisualBasic.Information;

namespace TaldaNix
{
	public class SolmeRen : UserControl
	{
		private System.ComponentModel.IContainer components;
		public bool faceAutoPaintValue = false;
		#region faceAutoPaintChanging

		public delegate void faceAutoPaintChangingEventHandler(object sender, bool newFaceAutoPaint);
		private faceAutoPaintChangingEventHandler faceAutoPaintChangingEvent;

		public event faceAutoPaintChangingEventHandler faceAutoPaintChanging
		{
			add
			{
				faceAutoPaintChangingEvent = (faceAutoPaintChangingEventHandler)System.Delegate.Combine(faceAutoPaintChangingEvent, value);
			}
			remove
			{
				faceAutoPaintChangingEvent = (faceAutoPaintChangingEventHandler)System.Delegate.Remove(faceAutoPaintChangingEvent, value);
			}
		}

		#endregion

		public virtual bool faceAutoPaint
		{
			get
			{
				return faceAutoPaintValue;
			}
			set
			{
				// The changing event fires before the field is updated, so handlers reading
				// faceAutoPaint still see the old value; only switching on requests a repaint.
				if (value != faceAutoPaintValue)
				{
					if (faceAutoPaintChangingEvent is object)
						faceAutoPaintChangingEvent(this, value);
					faceAutoPaintValue = value;
					if (faceAutoPaintValue)
					{
						Invalidate();
					}
				}

			}
		}

		#region makeFaceEvent

		public delegate void makeFaceEventEventHandler(object sender, ref Bitmap faceBMP);
		private makeFaceEventEventHandler makeFaceEventEvent;

		public event makeFaceEventEventHandler makeFaceEvent
		{
			add
			{
				makeFaceEventEvent = (makeFaceEventEventHandler)System.Delegate.Combine(makeFaceEventEvent, value);
			}
			remove
			{
				makeFaceEventEvent = (makeFaceEventEventHandler)System.Delegate.Remove(makeFaceEventEvent, value);
			}
		}

		#endregion

		/// <summary>
		/// With several handlers attached, each receives the bitmap left by the one before, so the
		/// last assignment wins; with none, returnBMP stays as passed.
		/// </summary>
		public virtual void makeFace(ref Bitmap returnBMP)
		{
			if (makeFaceEventEvent is object)
				makeFaceEventEvent(this, ref returnBMP);
		}

		private void myinfo()
		{
			if (IsDBNull(ParentForm))
			{
				return;
			}
			// With no parent form there is no window to write on, so nothing is drawn.
			if (ParentForm is null)
			{
				return;
			}
			using (var myGraphics = Graphics.FromHwnd(ParentForm.Handle))
			using (var myFont = new Font("新宋体", 12))
			{
				if (myGraphics is object)
				{
					myGraphics.DrawString("Google搜索：示例工作室 陈明", myFont, Brushes.DarkBlue, new PointF(0, 0));
				}
			}
		}
		public virtual void paintFace(ref Graphics canvas)
		{
			if (!DesignMode)
			{
				myinfo();
			}
			// Starting from null shows whether any handler supplied a bitmap; the bitmap is
			// disposed right after drawing, so handlers must hand over one they will not use
			// again.
			Bitmap makeBMP = null;
			makeFace(ref makeBMP);
			if (makeBMP is object)
			{
				canvas.DrawImage(makeBMP, ClientRectangle);
				makeBMP.Dispose();
			}
		}

		private void SolmeRen_Paint(object sender, PaintEventArgs e)
		{
			if (faceAutoPaintValue)
			{
				Graphics canvas = e.Graphics;
				paintFace(ref canvas);

			}

		}
		/// <summary>
		/// The field is set directly rather than through faceAutoPaint, so construction raises no
		/// changing event and requests no repaint.
		/// </summary>
		public SolmeRen()
		{
			Paint += SolmeRen_Paint;
			faceAutoPaintValue = true;
			InitializeComponent();
		}

		[DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try
			{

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
			SuspendLayout();
			AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
			BackColor = Color.SlateBlue;
			Name = "SolmeRen";
			Size = new Size(198, 212);
			ResumeLayout(false);
		}
		public virtual void about(ref string txt)
		{
			txt = "作者：示例工作室 陈明";
		}

		#region makeCodesEvent

		public delegate void makeCodesEventEventHandler(object sender, ref ArrayList returnCodes, string src, string fileDir, ref ArrayList fileList, string codesType);
		private makeCodesEventEventHandler makeCodesEventEvent;

		public event makeCodesEventEventHandler makeCodesEvent
		{
			add
			{
				makeCodesEventEvent = (makeCodesEventEventHandler)System.Delegate.Combine(makeCodesEventEvent, value);
			}
			remove
			{
				makeCodesEventEvent = (makeCodesEventEventHandler)System.Delegate.Remove(makeCodesEventEvent, value);
			}
		}

		/// <summary>
		/// codesType is "HTML5" when the caller omits it; with no handler attached both ref lists
		/// come back unchanged.
		/// </summary>
		public virtual void makeCodes(ref ArrayList returnCodes, string src, string fileDir, ref ArrayList fileList, string codesType = "HTML5")
		{
			if (makeCodesEventEvent is object)
				makeCodesEventEvent(this, ref returnCodes, src, fileDir, ref fileList, codesType);
		}

		#endregion
	}

}
