namespace GrapeCity.ActiveReports.Export.Image.Win.Tests
{
	using System;
	using System.Drawing;
	using System.Drawing.Imaging;
	using System.IO;
	using System.Linq;
	using System.Reflection;
	using GrapeCity.ActiveReports.Document;
	using GrapeCity.ActiveReports.Document.Section;
	using GrapeCity.ActiveReports.Document.Section.Document.Filters;
	using GrapeCity.ActiveReports.Export.Image.Tiff.Section;
	using GrapeCity.ActiveReports.Export.Image.Tiff.Section.Internal;
	using GrapeCity.ActiveReports.Export.Image.Win.Internal;
	using Xunit;

	/// <summary>
	/// The TIFF export service through its own code. Mono's libgdiplus cannot set property items on
	/// an in-memory bitmap, so a whole export ends there (see the README).
	/// </summary>
	public class TiffExportServiceTests
	{
		private static object CallPrivate(Type type, string name, params object[] args)
		{
			MethodInfo method = type.GetMethods(BindingFlags.NonPublic | BindingFlags.Static).Single(m => m.Name == name && m.GetParameters().Length == args.Length);
			return method.Invoke(null, args);
		}

		private static T Field<T>(object layout, string name)
		{
			return (T)layout.GetType().GetField(name).GetValue(layout);
		}

		/// <summary>A report of two pages, each with a line of text, laid out by the report stand-in.</summary>
		private static SectionDocument TwoPageReport(PageOrientation orientation)
		{
			SectionReport report = new SectionReport();
			report.PageSettings.Orientation = orientation;
			SectionReportModel.Detail detail = new SectionReportModel.Detail { Height = 1 };
			detail.Controls.Add(new SectionReportModel.Label { Text = "Page text", Width = 3, Height = 0.5f });
			detail.Controls.Add(new SectionReportModel.PageBreak { Top = 0.6f });
			detail.Controls.Add(new SectionReportModel.Label { Text = "Second page", Top = 0.6f, Width = 3, Height = 0.3f });
			report.Sections.Add(detail);
			report.Run();
			return report.Document;
		}

		[Theory]
		// 8.5 x 11 in at 200 dpi is 1700 x 2200: it fits a fax page, which it is placed on unscaled.
		[InlineData(8.5f, 11f, CompressionScheme.CCITT3, false, 1728, 2376, 1f)]
		// 10 x 11 in is 2000 x 2200: scaled down by min(1728 / 2000, 2376 / 2200) = 0.864.
		[InlineData(10f, 11f, CompressionScheme.CCITT4, false, 1728, 2376, 0.864f)]
		// A landscape 11 x 8.5 in page is turned to portrait, 1700 x 2200, and then fits.
		[InlineData(11f, 8.5f, CompressionScheme.CCITT4, true, 1728, 2376, 1f)]
		// Without a fax compression the page keeps its own pixel size.
		[InlineData(11f, 8.5f, CompressionScheme.LZW, true, 1700, 2200, 1f)]
		public void ScalePageFitsFaxPages(float width, float height, CompressionScheme compression, bool landscape, int pixelsX, int pixelsY, float scale)
		{
			object layout = CallPrivate(typeof(TiffExportService), "ScalePage", width, height, 200, 200, compression, landscape);

			Assert.Equal(pixelsX, Field<int>(layout, "PageWidthPixels"));
			Assert.Equal(pixelsY, Field<int>(layout, "PageHeightPixels"));
			Assert.Equal(scale, Field<float>(layout, "ScaleFactorX"), 3);
			Assert.Equal(scale, Field<float>(layout, "ScaleFactorY"), 3);
		}

		[Fact]
		public void FaxFramesAreTurnedToOneBitAndOthersKept()
		{
			Bitmap frame = new Bitmap(16, 4);
			using (Graphics g = Graphics.FromImage(frame))
			{
				g.FillRectangle(Brushes.White, 0, 0, 8, 4);
				g.FillRectangle(Brushes.Black, 8, 0, 8, 4);
			}
			object[] args = { frame, CompressionScheme.CCITT4, false };
			CallPrivate(typeof(TiffExportService), "PreprocessImage", args);
			Bitmap converted = (Bitmap)args[0];

			Assert.Equal(PixelFormat.Format1bppIndexed, converted.PixelFormat);
			Assert.Equal(Color.White.ToArgb(), converted.GetPixel(2, 1).ToArgb());
			Assert.Equal(Color.Black.ToArgb(), converted.GetPixel(12, 1).ToArgb());

			// Dithering turns a mid grey into a mix of black and white dots.
			Bitmap grey = new Bitmap(8, 8);
			using (Graphics g = Graphics.FromImage(grey))
			{
				g.Clear(Color.FromArgb(128, 128, 128));
			}
			args = new object[] { grey, CompressionScheme.RLE, true };
			CallPrivate(typeof(TiffExportService), "PreprocessImage", args);
			Bitmap dithered = (Bitmap)args[0];
			int white = Enumerable.Range(0, 64).Count(i => dithered.GetPixel(i % 8, i / 8).ToArgb() == Color.White.ToArgb());
			Assert.InRange(white, 16, 48);

			Bitmap lzw = new Bitmap(4, 4);
			args = new object[] { lzw, CompressionScheme.LZW, true };
			CallPrivate(typeof(TiffExportService), "PreprocessImage", args);
			Assert.Same(lzw, args[0]);
		}

		/// <summary>
		/// A little-endian TIFF whose first directory holds tags 256, 257, 6292 and 300: the temporary
		/// T4 options id is renamed to 292 and its entry moved after 257 to keep the ids sorted.
		/// </summary>
		[Fact]
		public void TemporaryTagIsRenamedInTheSavedStream()
		{
			MemoryStream stream = new MemoryStream();
			BinaryWriter writer = new BinaryWriter(stream);
			writer.Write((short)0x4949);
			writer.Write((short)42);
			writer.Write(8);
			short[] tags = { 256, 257, 6292, 300 };
			writer.Write((short)tags.Length);
			foreach (short tag in tags)
			{
				writer.Write(tag);
				writer.Write((short)4);
				writer.Write(1);
				writer.Write((int)tag);
			}
			writer.Write(0);
			stream.Position = 5;

			CallPrivate(typeof(TiffTagWriter), "UpdateAddtionalTagsManually", stream, 6292, 292);

			Assert.Equal(5, stream.Position);
			BinaryReader reader = new BinaryReader(stream);
			int[] ids = new int[4];
			int[] values = new int[4];
			for (int i = 0; i < 4; i++)
			{
				stream.Position = 10 + 12 * i;
				ids[i] = reader.ReadInt16();
				stream.Position += 6;
				values[i] = reader.ReadInt32();
			}
			Assert.Equal(new[] { 256, 257, 292, 300 }, ids);
			Assert.Equal(new[] { 256, 257, 6292, 300 }, values);
		}

		private class EmptyPage : IFilteredPage
		{
			public int PageIdentifier { get { return 1; } }
			public PageOrientation Orientation { get { return PageOrientation.Portrait; } }
			public SizeF Size { get { return new SizeF(0, 11); } }
		}

		[Fact]
		public void PageBitmapThatCannotBeCreatedGivesItsMessage()
		{
			Exception error = Assert.Throws<Exception>(() =>
				new TiffExportService().Export(new ExportSettings(), new IFilteredPage[] { new EmptyPage() }, new SectionDocument(), "", new MemoryStream()));

			Assert.Equal(Resources.Create_Bitmap_Exception, error.Message);
		}

		/// <summary>
		/// A page that fails to draw, here one that the given document does not hold, stops the
		/// export with its error instead of being left out of the file.
		/// </summary>
		[Fact]
		public void PageThatFailsToDrawStopsTheExport()
		{
			SectionDocument otherReport = TwoPageReport(PageOrientation.Portrait);
			MemoryStream output = new MemoryStream();

			Assert.Throws<InvalidOperationException>(() =>
				new TiffExportService().Export(new ExportSettings(), otherReport.Pages.Cast<IFilteredPage>(), new SectionDocument(), "", output));
			Assert.Equal(0, output.Length);
		}

		/// <summary>
		/// Draws the report's pages and saves them as one multi-frame TIFF. On Mono, libgdiplus
		/// refuses Image.SetPropertyItem on the in-memory first frame (TiffTagWriter), so the export
		/// ends there before anything is written; where it runs through, the file has both pages.
		/// </summary>
		[Theory]
		[InlineData(CompressionScheme.None, PageOrientation.Portrait)]
		[InlineData(CompressionScheme.CCITT3, PageOrientation.Landscape)]
		public void ExportWritesEveryPageAsAFrame(CompressionScheme compression, PageOrientation orientation)
		{
			SectionDocument document = TwoPageReport(orientation);
			MemoryStream output = new MemoryStream();
			ExportSettings settings = new ExportSettings { CompressionScheme = compression, DpiX = 100, DpiY = 100 };

			Exception error = Record.Exception(() => new TiffExportService().Export(settings, document.Pages.Cast<IFilteredPage>(), document, "", output));

			if (Type.GetType("Mono.Runtime") != null)
			{
				Assert.IsType<NotSupportedException>(error);
				Assert.Contains("SetPropertyItem", error.StackTrace);
				Assert.Contains("TiffTagWriter.WriteAdditionalTags", error.StackTrace);
				Assert.Equal(0, output.Length);
				return;
			}
			Assert.Null(error);
			output.Position = 0;
			using (System.Drawing.Image tiff = System.Drawing.Image.FromStream(output))
			{
				Assert.Equal(2, tiff.GetFrameCount(FrameDimension.Page));
			}
		}
	}
}
