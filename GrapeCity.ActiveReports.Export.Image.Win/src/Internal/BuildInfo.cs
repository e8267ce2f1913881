namespace GrapeCity.ActiveReports.Export.Image.Win.Internal
{
	/// <summary>
	/// Specifies information about the assembly's version.
	/// </summary>
	internal static class BuildInfo
	{
		/// <summary>
		/// Specifies the assembly's full version.
		/// </summary>
		public const string Version = "17.2.2.0";

		/// <summary>
		/// Specifies the product's version.
		/// </summary>
		public const string PackageVersion = "17.2.2";
	}
}
