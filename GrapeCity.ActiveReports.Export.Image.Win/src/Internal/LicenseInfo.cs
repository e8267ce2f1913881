namespace GrapeCity.ActiveReports.Export.Image.Win.Internal
{
	/// <summary>
	/// Provides access to license key.
	/// </summary>
	internal static class LicenseInfo
	{
		/// <summary>
		/// Specifies the license key.
		/// </summary>
		internal const string LicenseKey = "YOUR-LICENSE-KEY";
	}
}
