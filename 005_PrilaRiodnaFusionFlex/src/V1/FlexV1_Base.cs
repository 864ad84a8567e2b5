namespace PrilaRio.dnaFusion.Flex.V1
{
using System;
using System.Reflection;
using CookComputing.XmlRpc;

using PrilaRio.dnaFusion.Flex.Common;

    /// <summary>
    /// Object summary: Flex services base implementation
    /// </summary>
    [Obfuscation( Exclude = true )]
    public class FlexV1_Base : AFlexService
    {
        /// <summary>
        /// Method summary: Default constructor
        /// </summary>
        public FlexV1_Base() : base()
        {
        }


        /// <summary>
        /// Property summary: Flex version number (provides a version string for web services)
        /// </summary>
        [NonSerialized]
        public const string FlexVersion = "1.22";
        /// <summary>
        /// Property summary: Flex library target name (provides a service module name for web services)
        /// </summary>
        [NonSerialized]
        public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";
    }
}
