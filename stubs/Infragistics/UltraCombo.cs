// Stand-in for the Infragistics WinForms controls: UltraCombo over ComboBox, with the InitializeLayout event and its layout.
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinGrid
{
    public class UltraCombo : ComboBox, ISupportInitialize
    {
        private UltraComboStyle m_style;
        private object m_initialValue;

        /// <summary>Raised when a data source is bound, so the caller can set up the layout.</summary>
        public event EventHandler<InitializeLayoutEventArgs> InitializeLayout;

        public new UltraComboStyle DropDownStyle
        {
            get { return m_style; }
            set { m_style = value; base.DropDownStyle = value == UltraComboStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown; }
        }

        /// <summary>The selected item; before anything is selected, the initial value.</summary>
        public object Value
        {
            get { return SelectedIndex < 0 ? m_initialValue : SelectedItem; }
        }

        /// <summary>Sets the value to show before (and once) the list is bound.</summary>
        public void SetInitialValue(object dataValue, string displayText)
        {
            m_initialValue = dataValue;
            if (DataSource != null) SelectedItem = dataValue;
        }

        protected override void OnDataSourceChanged(EventArgs e)
        {
            base.OnDataSourceChanged(e);
            if (InitializeLayout != null) InitializeLayout(this, new InitializeLayoutEventArgs());
            if (DataSource != null && m_initialValue != null) SelectedItem = m_initialValue;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public enum UltraComboStyle { DropDown, DropDownList }
    public enum AutoFitStyle { None, ResizeAllColumns }

    public class InitializeLayoutEventArgs : EventArgs
    {
        public UltraGridLayout Layout { get; } = new UltraGridLayout();
    }

    public class UltraGridLayout
    {
        public AutoFitStyle AutoFitStyle { get; set; }
        public UltraGridBand[] Bands { get; } = { new UltraGridBand() };
    }

    public class UltraGridBand
    {
        public bool ColHeadersVisible { get; set; } = true;
    }
}
