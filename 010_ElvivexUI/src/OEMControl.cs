using System;
using System.Drawing;

namespace Elvivex.UI
{
    /// <summary>
    /// Branding of a product sold under another name: when enabled, the windows show OEMAppName
    /// and OEMIcon instead of the product's own. glbOEMControl is the one the programs use.
    /// </summary>
    public class OEMControl
    {
        public enum OEMProductType
        {
            None
        }

        public static OEMControl glbOEMControl = new OEMControl();

        public bool OEMEnabled;
        public Icon OEMIcon;
        public String OEMAppName = String.Empty;

        /// <summary>
        /// Branding is on for any product type but None, under the application name given.
        /// </summary>
        public void Load(OEMProductType optType, String strAppName)
        {
            OEMEnabled = optType != OEMProductType.None;
            OEMAppName = strAppName;
        }

        public static bool IsOEM()
        {
            return glbOEMControl.OEMEnabled;
        }

        /// <summary>
        /// The text with the product's name strAppName replaced by OEMAppName when branding is on.
        /// </summary>
        public static String ReplaceOEMAppString(String strText, String strAppName)
        {
            if (!IsOEM() || String.IsNullOrEmpty(glbOEMControl.OEMAppName)) return strText;
            return strText.Replace(strAppName, glbOEMControl.OEMAppName);
        }
    }
}
