/*
 * Checks the library's observable effects on the real screen and through events. ScreenTextTests
 * paint a 200 by 20 corner of the screen white, then count exact dark-blue pixels copied back from
 * it, so building AICodes or AICustomControl must draw text there. SolmeRenTests cover when
 * faceAutoPaintChanging fires, how paintFace uses a bitmap from makeFaceEvent, and makeCodes with
 * no handler. The screen tests share the physical display, so parallel test runs are turned off
 * for the whole assembly.
 */
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using TaldaNix;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace TaldaNix.Tests
{
	public class ScreenTextTests
	{
		/// <summary>
		/// The area is 4000 pixels from the screen's top-left, and a pass needs more than 20 of
		/// them dark blue.
		/// </summary>
		private static readonly Rectangle Corner = new Rectangle(0, 0, 200, 20);

		private static void ClearCorner()
		{
			using (Graphics screen = Graphics.FromHdc((System.IntPtr)AICodes.GetDC(0)))
			{
				screen.FillRectangle(Brushes.White, Corner);
			}
		}

		private static int DarkBluePixelsInCorner()
		{
			using (var shot = new Bitmap(Corner.Width, Corner.Height))
			{
				using (Graphics g = Graphics.FromImage(shot))
				{
					g.CopyFromScreen(Corner.Location, Point.Empty, Corner.Size);
				}
				int count = 0;
				// Only exact ARGB matches count, so edge pixels blended by anti-aliasing add
				// nothing.
				for (int x = 0; x < shot.Width; x++)
					for (int y = 0; y < shot.Height; y++)
						if (shot.GetPixel(x, y).ToArgb() == Color.DarkBlue.ToArgb())
							count++;
				return count;
			}
		}

		[Fact]
		public void AICodesDrawsItsTextAtTheScreenCornerAndTellsItsAuthor()
		{
			ClearCorner();
			// A zero baseline shows that dark pixels counted later were drawn by the constructor,
			// not left over from earlier.
			Assert.Equal(0, DarkBluePixelsInCorner());

			var codes = new AICodes();

			Assert.True(DarkBluePixelsInCorner() > 20);
			string txt = null;
			// The text comes back through the ref argument, which starts as null.
			codes.about(ref txt);
			Assert.Equal("作者：示例工作室 陈明", txt);
		}

		[Fact]
		public void AICustomControlDrawsItsTextAtTheScreenCorner()
		{
			ClearCorner();
			Assert.Equal(0, DarkBluePixelsInCorner());

			// The corner is checked while the control is alive, and it is disposed on leaving the
			// block.
			using (new AICustomControl())
			{
				Assert.True(DarkBluePixelsInCorner() > 20);
			}
		}
	}

	public class SolmeRenTests
	{
		[Fact]
		public void FaceAutoPaintChangingFiresWithTheNewValueBeforeTheChangeAndOnlyOnAChange()
		{
			var control = new SolmeRen();
			var seen = new List<string>();
			// Each entry pairs the incoming value with the property's current value. "False while
			// True" shows that the event fires before the store and that the default is true.
			control.faceAutoPaintChanging += (sender, newFaceAutoPaint) =>
				seen.Add(newFaceAutoPaint + " while " + control.faceAutoPaint);

			control.faceAutoPaint = false;
			// Setting the same value again must not raise the event, so only two entries are
			// expected.
			control.faceAutoPaint = false;
			control.faceAutoPaint = true;

			Assert.Equal(new[] { "False while True", "True while False" }, seen);
			Assert.True(control.faceAutoPaint);
		}

		[Fact]
		public void PaintFaceStretchesTheMadeFaceOverTheClientAreaFreesItAndDrawsNothingWithoutOne()
		{
			var control = new SolmeRen();
			using (var target = new Bitmap(control.Width, control.Height))
			{
				Graphics canvas = Graphics.FromImage(target);
				canvas.Clear(Color.White);
				// With no makeFaceEvent handler the centre stays white, so nothing is drawn.
				control.paintFace(ref canvas);
				Assert.Equal(Color.White.ToArgb(), target.GetPixel(control.Width / 2, control.Height / 2).ToArgb());

				Bitmap made = null;
				control.makeFaceEvent += (object sender, ref Bitmap faceBMP) =>
				{
					faceBMP = made = new Bitmap(10, 10);
					using (Graphics g = Graphics.FromImage(faceBMP))
						g.Clear(Color.Red);
				};
				control.paintFace(ref canvas);
				canvas.Dispose();
				// Each paint makes a new face; paintFace frees it once drawn.
				Assert.Throws<System.ArgumentException>(() => made.Width);

				// A 10 x 10 face reaches from a tenth to nine tenths of the client area only when stretched.
				foreach (var p in new[] { new Point(control.Width / 10, control.Height / 10), new Point(control.Width * 9 / 10, control.Height * 9 / 10) })
					Assert.Equal(Color.Red.ToArgb(), target.GetPixel(p.X, p.Y).ToArgb());
			}
		}

		[Fact]
		public void MakeCodesWithoutAHandlerLeavesBothListsAsTheyWere()
		{
			var codes = new ArrayList { "<p>" };
			var files = new ArrayList { "a.bmp" };
			// Copies of the references let the test check that the ref arguments were not
			// replaced.
			ArrayList codesBefore = codes, filesBefore = files;

			new SolmeRen().makeCodes(ref codes, "", "dir", ref files);

			Assert.Same(codesBefore, codes);
			Assert.Same(filesBefore, files);
			Assert.Equal(new object[] { "<p>" }, codes.ToArray());
			Assert.Equal(new object[] { "a.bmp" }, files.ToArray());
		}
	}
}
