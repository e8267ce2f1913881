namespace GrapeCity.ActiveReports.Export.Image.Win.Internal
{
	using System.Drawing.Imaging;
	using System.Linq;

	/// <summary>
	/// Finds image encoders and makes the encoder parameters of a TIFF save.
	/// </summary>
	internal static class CodecHelper
	{
		/// <summary>
		/// Returns the installed encoder for the MIME type, or null.
		/// </summary>
		public static ImageCodecInfo GetImageCodecInfo(string mimeType)
		{
			return ImageCodecInfo.GetImageEncoders().FirstOrDefault(codec => codec.MimeType == mimeType);
		}

		/// <summary>
		/// The save flag: start a multi-frame file, add a page, or flush.
		/// </summary>
		public static EncoderParameter CreateEncoderParamTiffFrame(EncoderValue value)
		{
			return new EncoderParameter(Encoder.SaveFlag, (long)value);
		}

		public static EncoderParameter CreateEncoderParamCompression(EncoderValue value)
		{
			return new EncoderParameter(Encoder.Compression, (long)value);
		}
	}
}
