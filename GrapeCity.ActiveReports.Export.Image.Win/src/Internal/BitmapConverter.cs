namespace GrapeCity.ActiveReports.Export.Image.Win.Internal
{
	using System;
	using System.Drawing;
	using System.Drawing.Imaging;
	using System.Runtime.InteropServices;

	/// <summary>
	/// Turns a colour bitmap into a black and white one, as CCITT and RLE compression need.
	/// </summary>
	internal static class BitmapConverter
	{
		/// <summary>
		/// Returns a new 1 bit per pixel bitmap of the same size and resolution: a pixel is white
		/// where its brightness is at least half. With dither the rounding error of each pixel is
		/// spread to its neighbours (Floyd-Steinberg), so grey areas become dot patterns.
		/// </summary>
		public static Bitmap RgbBmpTo1BppIndexed(Bitmap source, bool dither)
		{
			int width = source.Width, height = source.Height;
			Rectangle rect = new Rectangle(0, 0, width, height);
			float[] light = new float[width * height];
			BitmapData sourceData = source.LockBits(rect, ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb);
			try
			{
				int[] row = new int[width];
				for (int y = 0; y < height; y++)
				{
					Marshal.Copy(IntPtr.Add(sourceData.Scan0, y * sourceData.Stride), row, 0, width);
					for (int x = 0; x < width; x++)
					{
						Color c = Color.FromArgb(row[x]);
						light[y * width + x] = 0.299f * c.R + 0.587f * c.G + 0.114f * c.B;
					}
				}
			}
			finally
			{
				source.UnlockBits(sourceData);
			}

			Bitmap result = new Bitmap(width, height, PixelFormat.Format1bppIndexed);
			if (source.HorizontalResolution > 0 && source.VerticalResolution > 0)
			{
				result.SetResolution(source.HorizontalResolution, source.VerticalResolution);
			}
			BitmapData resultData = result.LockBits(rect, ImageLockMode.WriteOnly, PixelFormat.Format1bppIndexed);
			try
			{
				byte[] bits = new byte[resultData.Stride];
				for (int y = 0; y < height; y++)
				{
					Array.Clear(bits, 0, bits.Length);
					for (int x = 0; x < width; x++)
					{
						float value = light[y * width + x];
						bool white = value >= 128;
						if (white)
						{
							bits[x >> 3] |= (byte)(0x80 >> (x & 7));
						}
						if (dither)
						{
							float error = value - (white ? 255 : 0);
							Spread(light, width, height, x + 1, y, error * 7 / 16);
							Spread(light, width, height, x - 1, y + 1, error * 3 / 16);
							Spread(light, width, height, x, y + 1, error * 5 / 16);
							Spread(light, width, height, x + 1, y + 1, error / 16);
						}
					}
					Marshal.Copy(bits, 0, IntPtr.Add(resultData.Scan0, y * resultData.Stride), bits.Length);
				}
			}
			finally
			{
				result.UnlockBits(resultData);
			}
			return result;
		}

		private static void Spread(float[] light, int width, int height, int x, int y, float error)
		{
			if (x >= 0 && x < width && y < height)
			{
				light[y * width + x] += error;
			}
		}
	}
}
