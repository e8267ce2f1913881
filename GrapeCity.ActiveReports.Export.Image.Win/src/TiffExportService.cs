namespace GrapeCity.ActiveReports.Export.Image.Win
{
	using System;
	using System.Drawing;
	using System.Drawing.Imaging;
	using System.IO;
	using GrapeCity.ActiveReports.Document;
	using GrapeCity.ActiveReports.Document.Section;
	using GrapeCity.ActiveReports.Document.Section.Document.Filters;
	using GrapeCity.ActiveReports.Export.Image.Tiff.Section;
	using GrapeCity.ActiveReports.Export.Image.Tiff.Section.Internal;
	using GrapeCity.ActiveReports.Export.Image.Win.Internal;

	/// <summary>
	/// Ruquested to implement interface wich interarts with client
	/// </summary>
	public class TiffExportService : ITiffExport
	{
		/// <summary>
		/// Per-page output geometry: the TIFF frame size in pixels and the draw scale. The scale
		/// stays 1 unless the page is fitted to fax size.
		/// </summary>
		private struct TiffPageLayout
		{
			/// <summary>
			/// Gets page image width in pixels.
			/// </summary>
			public readonly int PageWidthPixels;

			/// <summary>
			/// Gets page image height in pixels.
			/// </summary>
			public readonly int PageHeightPixels;

			/// <summary>
			/// Gets xScale factor - to scale page into TIFF image.
			/// </summary>
			public readonly float ScaleFactorX;

			/// <summary>
			/// Gets yScale factor - to scale page into TIFF image.
			/// </summary>
			public readonly float ScaleFactorY;

			public TiffPageLayout(int pageWidthPixels, int pageHeightPixels, float scaleFactorX, float scaleFactorY)
			{
				this.PageWidthPixels = pageWidthPixels;
				this.PageHeightPixels = pageHeightPixels;
				this.ScaleFactorX = scaleFactorX;
				this.ScaleFactorY = scaleFactorY;
			}
		}

        /// <summary>
        /// Exports document into Tiff image via given stream
        /// </summary>
        public void Export(ExportSettings exportSettings, System.Collections.Generic.IEnumerable<IFilteredPage> pages, SectionDocument document, string pageRange, Stream outputStream)
		{
			Bitmap tiffImage = null;
			// Holds the TIFF encoder that the first frame is saved with. Later frames are appended
			// through SaveAdd on the same bitmap.
			ImageCodecInfo codecInfo = CodecHelper.GetImageCodecInfo("image/tiff");
			bool isFirstPage = true;

			foreach (IFilteredPage page in pages)
			{
				bool isLandscape = (page.Orientation == PageOrientation.Landscape);
				SizeF pageSize = page.Size;

				// Pixel size of the page as it is drawn, before any rotation. For example, 8.5 x
				// 11 inches at 200 dpi gives 1700 x 2200.
				Size size = new Size((int)(pageSize.Width * exportSettings.DpiX), (int)(pageSize.Height * exportSettings.DpiY));
				TiffPageLayout scale = TiffExportService.ScalePage(pageSize.Width, pageSize.Height, exportSettings.DpiX, exportSettings.DpiY, exportSettings.CompressionScheme, isLandscape);

				Bitmap bmp = null;
				try
				{
					bmp = new Bitmap(size.Width, size.Height);
				}
				catch (ArgumentException)
				{
					throw new Exception(Resources.Create_Bitmap_Exception);
				}

				bmp.SetResolution(exportSettings.DpiX, exportSettings.DpiY);

				using (Graphics gg = Graphics.FromImage(bmp))
				{
					try
					{
						document
                              .Pages
                              .GetPageByIdentifier(page.PageIdentifier)
							  .Draw(
							  gg,
							  new RectangleF(new PointF(0, 0), pageSize),
							  System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit,
							  scale.ScaleFactorX,
							  scale.ScaleFactorY,
							  GrapeCity.ActiveReports.Document.Section.DrawOptions.All);
					}
					catch (Exception)
					{
						// A page that fails to draw stops the export. The bitmap created for it is
						// disposed before the error is passed to the caller.
						bmp.Dispose();
						throw;
					}
				}

				// Rotation must happen before copying into the frame, because ScalePage already
				// swapped width and height for landscape pages.
				if (isLandscape)
				{
					// Rotate image 90 degrees clockwise if it has landscape graphics.
					bmp.RotateFlip(RotateFlipType.Rotate90FlipNone);
				}

				Bitmap frameImage = null;
				try
				{
					frameImage = new Bitmap(scale.PageWidthPixels, scale.PageHeightPixels);
				}
				catch (ArgumentException)
				{
					throw new Exception(Resources.Create_Bitmap_Exception);
				}

				frameImage.SetResolution(exportSettings.DpiX, exportSettings.DpiY);

				// The first frame becomes the multi-frame container itself. Later frames are
				// separate bitmaps appended to it and then disposed.
				if (isFirstPage)
				{
					tiffImage = frameImage;
				}
				//else - image already contains frame image.

				using (Graphics gg = Graphics.FromImage(frameImage))
				{
					gg.PageUnit = GraphicsUnit.Pixel;
					gg.FillRectangle(Brushes.White, 0, 0, frameImage.Width, frameImage.Height);

					int xOffset = 0;
					if (isLandscape)
					{
						// Shifts the rotated landscape image when a zoom factor other than 1 is
						// applied. When the scale is 1, the offset is 0.
						double frameOffset = pageSize.Height * exportSettings.DpiX * (scale.ScaleFactorX - 1);
						xOffset = Convert.ToInt32(frameOffset);
					}

					try
					{
						gg.DrawImage(bmp, xOffset, 0);
					}
					catch (OutOfMemoryException)
					{
						throw new Exception(Resources.Draw_Bitmap_Exception);
					}
				}

				if (bmp != null)
				{
					bmp.Dispose();
				}

				if (isFirstPage) //Save first frame to tiff image
				{
					// Conversion to 1bpp and the tag writes must come before the first Save,
					// because the encoder reads the pixel format and property items at that point.
					PreprocessImage(ref tiffImage, exportSettings.CompressionScheme, exportSettings.Dither);
					TiffTagWriter.WriteAdditionalTags(tiffImage, exportSettings.CompressionScheme);
					// MultiFrame starts a multi-page file, and every frame must be added before
					// the Flush at the end.
					tiffImage.Save(outputStream, codecInfo, TiffExportService.CreateEncoderParameters(EncoderValue.MultiFrame, exportSettings.CompressionScheme));
					isFirstPage = false;
				}
				else //Append next frame to tiff image
				{
					PreprocessImage(ref frameImage, exportSettings.CompressionScheme, exportSettings.Dither);
					try
					{
						tiffImage.SaveAdd(frameImage, TiffExportService.CreateEncoderParameters(EncoderValue.FrameDimensionPage, exportSettings.CompressionScheme));
					}
					catch(Exception exception) when (TiffExportService.IsBigTiffException(exception, exportSettings))
					{
						throw new Exception(Resources.BigTiffExceptionMessage);
					}
					frameImage.Dispose();
				}
			}

			// The value is null when there is no page, so nothing is written to the stream.
			if (tiffImage != null)
			{
				tiffImage.SaveAdd(TiffExportService.CreateEncoderParameters(EncoderValue.Flush, exportSettings.CompressionScheme));
				tiffImage.Dispose();
			}

			outputStream.Flush();

            // Runs after the stream is flushed, because it rewrites tag ids inside the bytes
            // already written.
            TiffTagWriter.UpdateAddtionalTagsManually(outputStream, exportSettings.CompressionScheme);
        }

		private static void PreprocessImage(ref System.Drawing.Bitmap frameImage, CompressionScheme compression, bool dither)
		{
			// In a partially trusted domain no conversion happens, so CCITT or RLE frames reach
			// the encoder still in the RGB format.
			if (!AppDomain.CurrentDomain.IsFullyTrusted)
			{
				return;
			}

			switch (compression)
			{
				case CompressionScheme.CCITT3:
				case CompressionScheme.CCITT4:
				case CompressionScheme.RLE:
					// CCITT and RLE compression need a 1-bit indexed bitmap. The original bitmap
					// is disposed and the caller's reference is replaced with the new one.
					Bitmap temp = BitmapConverter.RgbBmpTo1BppIndexed(frameImage, dither);
					frameImage.Dispose();
					frameImage = temp;
					break;
				default: //No changes for other compression schemas.
					break;
			}
		}

        /// <summary>
        /// Creates Tiff parameters
        /// </summary>
		private static EncoderParameters CreateEncoderParameters(EncoderValue tiffFrameParam, CompressionScheme compression)
		{
			EncoderValue encoderValue;
			switch (compression)
			{
				case CompressionScheme.RLE:
					encoderValue = EncoderValue.CompressionRle;
					break;
					case CompressionScheme.CCITT3:
					encoderValue = EncoderValue.CompressionCCITT3;
					break;
				case CompressionScheme.LZW:
					encoderValue = EncoderValue.CompressionLZW;
					break;
				case CompressionScheme.CCITT4:
					encoderValue = EncoderValue.CompressionCCITT4;
					break;
				default:
					encoderValue = EncoderValue.CompressionNone;
					break;
			}

			EncoderParameters encoderParameters = new EncoderParameters(2);
			encoderParameters.Param[0] = CodecHelper.CreateEncoderParamTiffFrame(tiffFrameParam);
			encoderParameters.Param[1] = CodecHelper.CreateEncoderParamCompression(encoderValue);
			return encoderParameters;
		}

        /// <summary>
        /// Framework isssue
        /// </summary>
        private static bool IsBigTiffException(Exception ex, ExportSettings exportSettings)
		{
			// An exact type match is required, so subclasses of ExternalException are not treated
			// as this case.
			if (ex.GetType() == typeof(System.Runtime.InteropServices.ExternalException))
			{
				if (ex.Source == "System.Drawing")
				{
					if (exportSettings.CompressionScheme == CompressionScheme.None)
					{
						return true;
					}
				}
			}
			return false;
		}

		/// <summary>
		/// Calculates all scaling parameters for givn page size and output DPI.
		/// </summary>
		private static TiffPageLayout ScalePage(float pageWidthInches, float pageHeightInches, int dpiX, int dpiY, CompressionScheme compressionScheme, bool isLandscape)
		{
			int pageHeightPixels;
			int pageWidthPixels;

			// Landscape pages are swapped so the frame is portrait after rotation. For example, 11
			// x 8.5 inches at 200 dpi gives 1700 x 2200.
			if (isLandscape)
			{
				pageWidthPixels = (int)(pageHeightInches * dpiX);
				pageHeightPixels = (int)(pageWidthInches * dpiY);
			}
			else
			{
				pageWidthPixels = (int)(pageWidthInches * dpiX);
				pageHeightPixels = (int)(pageHeightInches * dpiY);
			}

			// AR100984 : Cannot work with T.4 or T.6 compressions with limited tiff page size.
			if (compressionScheme != CompressionScheme.CCITT3 && compressionScheme != CompressionScheme.CCITT4)
			{
				return new TiffPageLayout(pageWidthPixels, pageHeightPixels, 1.0f, 1.0f);
			}

			float zoomFactor = 1;
			int widthRoom = 1728 - pageWidthPixels;
			int heightRoom = 2376 - pageHeightPixels;
			// A page that already fits inside 1728 x 2376 is placed on a full-size fax frame
			// without scaling.
			if (widthRoom >= 0 && heightRoom >= 0)
			{
				return new TiffPageLayout(1728, 2376, 1.0f, 1.0f);
			}

			// The page is scaled down uniformly by the smaller ratio. For example, 2000 x 2200
			// gives min(0.864, 1.08) = 0.864.
			float zoomFactorX = 1728f / pageWidthPixels;
			float zoomFactorY = 2376f / pageHeightPixels;
			zoomFactor = Math.Min(zoomFactorX, zoomFactorY);

			pageWidthPixels = 1728;
			pageHeightPixels = 2376;
			return new TiffPageLayout(pageWidthPixels, pageHeightPixels, zoomFactor, zoomFactor);
		}
	}

}
