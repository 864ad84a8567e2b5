/*
 * Contract for a camera setup tab: it supplies its name and form, loads a camera, reports and
 * saves changes, and takes an Apply button.
 */
using System;
using System.Windows.Forms;
using Elvivex.LIB;
using Infragistics.Win.UltraWinTabControl;

namespace Elvivex.UI
{
    public interface TabSetupInterface
    {
        String GetName();
        Form GetSetupForm();
        /// <summary>
        /// Both arguments are passed by ref, so an implementation may replace the caller's
        /// references.
        /// </summary>
        void LoadCamera(ref Camera cCamera, ref LocalServerItem lsi);
        Boolean SaveCameraInfo();
        void GetCameraChanges(ref Camera cCamera);
        Boolean IsTabChanged();
        void SetApplyButton(ref Button btnApply);
        Int32 GetCameraID();
    }
}
