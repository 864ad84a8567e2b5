using System;
using System.Diagnostics;

namespace Infragistics.Win.UltraWinGauge
{
	/// <summary>
	/// Used as the container for all assembly level private constants.
	/// </summary>
	internal class AssemblyRef
	{
        /// <summary>
        /// Prefix
        /// </summary>
        internal const string AssemblyPrefix = "Fensarix";
        
		/// <summary>
		/// Version
		/// </summary>
		private const string AssemblyVersionString = "Version=14.1.20141.2082, Culture=neutral, PublicKeyToken=7dd5c3163f2cd0cb";

        /// <summary>
        /// Full Product String
        /// </summary>
        internal const string AssemblyProductString = AssemblyRef.AssemblyPrefix + ".Win.UltraWinGauge.v14.1";

        /// <summary>
        /// Design Dll.
        /// </summary>
        public const string GaugeDesignDll = AssemblyRef.AssemblyPrefix + ".Win.UltraGauge.v14.1.Design, " + AssemblyRef.AssemblyVersionString;

        /// <summary>
		/// ResFileName
		/// </summary>
        public const string StringsResourceName = "Infragistics.Win.UltraWinGauge.Core.Strings";

        /// <summary>
        /// The build configuration being used, i.e. Release,Debug
        /// </summary>
        internal const string BuildConfig = "Release";

        /// <summary>
        /// A suffix to the configuration, Customer and Internal suffixes are always Release
        /// </summary>
        internal const string BuildSuffix = "";

		/// <summary>
		/// Initializes a new instance of the <see cref="AssemblyRef"/> class.
		/// </summary>
		private AssemblyRef()
		{
		}
	} // AssemblyRef	
}
