namespace GrapeCity.ActiveReports.Export.Image.Win
{
	/// <summary>
	/// The messages of the exceptions that the TIFF export throws.
	/// </summary>
	internal static class Resources
	{
		internal const string Create_Bitmap_Exception = "The page image could not be created: the page is too large for the chosen resolution.";

		internal const string Draw_Bitmap_Exception = "The page image could not be drawn into the TIFF frame: there is not enough memory.";

		internal const string BigTiffExceptionMessage = "The TIFF file grew too large to be saved. Choose a compression scheme or export fewer pages.";
	}
}
