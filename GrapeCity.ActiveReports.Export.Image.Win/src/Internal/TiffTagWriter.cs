namespace GrapeCity.ActiveReports.Export.Image.Win.Internal
{
	using System;
	using System.Drawing;
	using System.Drawing.Imaging;
	using System.IO;
	using System.Reflection;
	using GrapeCity.ActiveReports.Export.Image.Tiff.Section;

	/// <summary>
	///  Writes additional TIFF tags in image specific to used compression scheme.
	/// </summary>
	internal sealed class TiffTagWriter
	{
		/// <summary>
		/// Tag id for TIFF tag T4 options.
        /// T4 options tag simple enables the use of two-dimensional encoding.
		/// </summary>
        /// <remarks>
        /// OS specific behaviour: Because of issue 45947 (and since there is no known alternate/ workable solution to fix OS behaviour) we have decided to change 
        /// output of customer code. As on some OS version framework tag T4Option is having a wrong effect (overshadowing T6Option).
        /// There we are using TEMP_T4Option as an alternate tag during image save.
        /// This temporory tag is again replaced by T4Option tag after image save using TIFF properties from object stream.
        /// </remarks>
        private static readonly int T4OPTION = 292; 

		/// <summary>
		/// Tag id for TIFF tag T6 options.
		/// T6 options tag enables uncompressed mode.
        /// </summary>        
        private static readonly int T6OPTION = 293;

        /// <summary>
        /// This is a temporary tag which is used instead of T4Option tag during image save to avoid framework/ OS specific issue.<see cref="TiffTagWriter.T4OPTION"/>
        /// </summary>
        private static readonly int TEMP_T4OPTION = 6292;
        /// <summary>
        /// This is a temporary tag which is used instead of T6Option tag during image save to avoid framework/ OS specific issue.<see cref="TiffTagWriter.T6OPTION"/>
        /// </summary>
        private static readonly int TEMP_T6OPTION = 6293;


        /// <summary>
        /// Modifies additional tags on the specific image which is tobe saved.
        /// </summary>
        public static void WriteAdditionalTags(Bitmap image, CompressionScheme compressionScheme)
		{
			if (image == null)
			{
				throw new ArgumentNullException("image");
			}
			// A template PropertyItem is taken from an embedded sample image, since PropertyItem
			// cannot be constructed directly. Without one, no tags are written.
			PropertyItem pi = TiffTagWriter.CreatePropertyItem();
			if (pi == null)
			{
				return;
			}
			// On affected systems the option tag is saved under a temporary id and renamed in the
			// saved stream afterwards.
			bool shouldUpdateTagsManually = TiffTagWriter.ShouldUpdateAdditionalTagsManually(compressionScheme);
			if (compressionScheme == CompressionScheme.CCITT3 || compressionScheme == CompressionScheme.None)
			{
				if (!TiffTagWriter.IsTagPresent(image, T4OPTION))
				{
					if (shouldUpdateTagsManually)
					{
                        // Changing application behaviour
						pi.Id = TEMP_T4OPTION;
					}
					else
					{
						pi.Id = T4OPTION;
					}

					// Type 4 is LONG, four bytes, little-endian. A value of 0 selects
					// one-dimensional coding for CCITT3; with no compression the value is 1.
					pi.Type = 4;
					pi.Len = 4;
					byte value = (byte)((compressionScheme == CompressionScheme.CCITT3) ? 0 : 1);
					pi.Value = new byte[] { value, 0, 0, 0 };
					image.SetPropertyItem(pi);
				}
			}
			if (compressionScheme == CompressionScheme.CCITT4)
			{
				if (!TiffTagWriter.IsTagPresent(image, T6OPTION))
				{
					if (shouldUpdateTagsManually)
					{
                        // Changing application behaviour
						pi.Id = TEMP_T6OPTION;
					}
					else
					{
						pi.Id = T6OPTION;
					}

					pi.Type = 4;
					pi.Len = 4;
					pi.Value = new byte[] { 0, 0, 0, 0 };
					image.SetPropertyItem(pi);
				}
			}
			// A missing PlanarConfiguration tag is added as 1 for chunky data.
			if (!TiffTagWriter.IsTagPresent(image, 284))
			{
				pi.Id = 284;  // PlannarConfig Tag (not mandatory TAG in some versions of the framework)
				pi.Type = 4;
				pi.Len = 4;
				pi.Value = new byte[] { 1, 0, 0, 0 }; //chunky planar configuration
				image.SetPropertyItem(pi);
			}
			if (!TiffTagWriter.IsTagPresent(image, 266))
			{
				pi.Id = 266;  // Fill Order Tag Id (not mandatory TAG in some versions of the framework)
				// Type 3 is SHORT, two bytes. A FillOrder of 1 means the high-order bit comes
				// first.
				pi.Type = 3;
				pi.Len = 2;
				pi.Value = new byte[] { 1, 0 }; // High-Order first
				image.SetPropertyItem(pi);
			}
		}

        /// <summary>
        /// Resolves .Net framework/ Windws OS specific issue correctly in additional image tags.
        /// </summary>
        /// <param name="stream"></param>
        /// <param name="compression"></param>
		public static void UpdateAddtionalTagsManually(Stream stream, CompressionScheme compression)
		{
			if (TiffTagWriter.ShouldUpdateAdditionalTagsManually(compression))
			{
				// The rename needs to read, seek and write on the output. On any other stream the
				// temporary tag stays in the file.
				if (stream.CanWrite && stream.CanRead && stream.CanSeek)
				{
					if (compression == CompressionScheme.CCITT3 || compression == CompressionScheme.None)
					{
						TiffTagWriter.UpdateAddtionalTagsManually(stream, TiffTagWriter.TEMP_T4OPTION, TiffTagWriter.T4OPTION);
					}
					else if (compression == CompressionScheme.CCITT4)
					{
						TiffTagWriter.UpdateAddtionalTagsManually(stream, TiffTagWriter.TEMP_T6OPTION, TiffTagWriter.T6OPTION);
					}
				}
			}
		}

        /// <summary>
        /// Replaces temporory tags with original tags in the image since .Net framework/ Windows OS supports tempory tags in image but throws error during image save.
        /// </summary>
        /// <param name="stream"></param>
        /// <param name="tempTag"></param>
        /// <param name="realTag"></param>
		private static void UpdateAddtionalTagsManually(Stream stream, int tempTag, int realTag)
		{
			stream.Flush();
			long imgRevert = stream.Position;

			BinaryReader reader = new BinaryReader(stream);
			BinaryWriter writer = new BinaryWriter(stream);

			stream.Position = 0;
			reader.ReadInt16(); // ignore byte order
			// The value 42 is the TIFF magic number. The reads assume the machine byte order and
			// the byte-order mark is not checked.
			if (reader.ReadInt16() != 42)
			{
				return; // bad TIFF format
			}
			long offset = reader.ReadInt32();

			// Process the first Image Directory
			if (offset != 0 && offset < stream.Length) // values > file length => cannot be a valid TIFF offset
			{
				stream.Position = offset;
				short numberOfDirectoryEntries = reader.ReadInt16();
				offset += 2; // first 2 bytes have been read

				// Collect Information about each tag
				long doneOffset = offset;
				long writingOffset = offset;
				long currentOffset = 0;
				for (int i = 0; i < numberOfDirectoryEntries; i++)
				{
					stream.Position = offset;
					short tag = reader.ReadInt16();
					// Tracks the slot just after the last entry whose id is below realTag. After
					// renaming, the entry must move there to keep the IFD sorted by tag id.
					if (tag < realTag)
					{
						writingOffset = offset + 12;
					}
					if (tag == tempTag)
					{
						currentOffset = offset;
						// Rename it
						stream.Position = offset;
						writer.Write((short)realTag);
						break;
					}
					offset = offset + 12;
				}
				// Write back
				if (currentOffset != 0 && currentOffset != writingOffset)
				{
					int lenMB = (int)(currentOffset - writingOffset);
					stream.Position = writingOffset;
					byte[] buffer = reader.ReadBytes(lenMB);
					byte[] current = reader.ReadBytes(12); //current record (12 bytes)
					stream.Position = writingOffset;
					writer.Write(current);
					writer.Write(buffer);
				}

				stream.Position = doneOffset + (numberOfDirectoryEntries) * 12;
				offset = reader.ReadInt32(); // offset of next IFD
			}
			// The caller's stream position is restored after the patch.
			stream.Position = imgRevert;
		}
        /// <summary>
		/// Returns if image of the specified compression format needs explicitely set tags.
		/// </summary>
		/// <param name="compression">Image compression type.</param>
		/// <returns>if image of the specified compression format needs explicitely set tags.</returns>
		/// <remarks>In Vista and later some tags are now required by the framework
        /// CCITT3, CCITT4 compression is not working without these in Windows 7, 8, 8.1, 10 as well </remarks>
		private static bool ShouldUpdateAdditionalTagsManually(CompressionScheme compression)
		{
			System.Version osVersion = Environment.OSVersion.Version;
			// Applies to Windows NT version 6.1 and later.
			if (osVersion.Major > 6 || (osVersion.Major == 6 && osVersion.Minor >= 1))
			{
				//Due to some reason compression of CCITT3, CCITT4 is not working without these explicitly addded tags in Windows 7, 8, 8.1 as well
				if (compression == CompressionScheme.CCITT3 || compression == CompressionScheme.CCITT4 || compression == CompressionScheme.None)
				{
					return true;
				}
			}
			return false;
		}

        /// <summary>
        /// Returns if the tag present in the image.
        /// </summary>
		private static bool IsTagPresent(Image image, int idTag)
		{
			// see if the tag already there
			for (int i = 0; i < image.PropertyIdList.Length; i++)
			{
				if (idTag == image.PropertyIdList[i])
				{
					return true;
				}
			}
			return false;
		}

        /// <summary>
        /// Creates sample properties<see cref="PropertyItem"/>
        /// </summary>
        private static PropertyItem CreatePropertyItem()
		{
			// The first property item of the embedded sample.tif is reused only as a container.
			// Its id, type and value are overwritten before each use.
			using (Image tagImage = Image.FromStream(Assembly.GetExecutingAssembly().GetManifestResourceStream("GrapeCity.ActiveReports.Export.Image.Win.Resources.sample.tif")))
			{
				if (tagImage.PropertyItems.Length > 0)
				{
					return tagImage.PropertyItems[0];
				}
			}
			return null;
		}
	}
}
