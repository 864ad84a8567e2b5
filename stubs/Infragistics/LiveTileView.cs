// Stand-in for the Infragistics WinForms controls: UltraLiveTileView, a flow panel that shows its groups and tiles as labels.
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinLiveTileView
{
    public class UltraLiveTileView : FlowLayoutPanel, ISupportInitialize
    {
        private Appearance m_appearance;

        public UltraLiveTileView()
        {
            AutoScroll = true;
        }

        public Appearance Appearance
        {
            get { return m_appearance; }
            set { m_appearance = value; if (value != null) value.ApplyTo(this); }
        }

        public List<TileGroup> Groups { get; } = new List<TileGroup>();
        public TileAppearanceSet TileAppearance { get; } = new TileAppearanceSet();
        public TileSizing TileSizing { get; set; }
        public bool UseAppStyling { get; set; } = true;
        public DefaultableBoolean UseFlatMode { get; set; }

        public void BeginInit() { }

        /// <summary>Lays out one title label per group, each followed by one label per tile, sized by CurrentSize.</summary>
        public void EndInit()
        {
            Controls.Clear();
            foreach (TileGroup g in Groups)
            {
                Label title = new Label { Text = g.Text, AutoSize = true, ForeColor = Color.White };
                Controls.Add(title);
                SetFlowBreak(title, true);
                foreach (Tile t in g.Tiles)
                {
                    Label l = new Label { Text = t.DisplayText, Size = t.PixelSize, ForeColor = Color.White, TextAlign = ContentAlignment.BottomLeft };
                    if (TileAppearance.Normal != null) TileAppearance.Normal.ApplyTo(l);
                    Controls.Add(l);
                }
                SetFlowBreak(Controls[Controls.Count - 1], true);
            }
        }
    }

    public class TileAppearanceSet
    {
        public Appearance Active { get; set; }
        public Appearance Normal { get; set; }
    }

    public class TileGroup
    {
        public string Text { get; set; }
        public List<Tile> Tiles { get; } = new List<Tile>();
    }

    public abstract class Tile
    {
        public TileSize CurrentSize { get; set; } = TileSize.Medium;
        public TileSizing Sizing { get; set; }
        /// <summary>
        /// ToolTipText is only stored, so no tooltip appears, unlike Infragistics, which shows it
        /// over the tile.
        /// </summary>
        public string ToolTipText { get; set; }

        internal virtual string DisplayText { get { return ""; } }

        internal Size PixelSize
        {
            get { return CurrentSize == TileSize.Small ? new Size(70, 70) : CurrentSize == TileSize.Medium ? new Size(150, 150) : CurrentSize == TileSize.Wide ? new Size(310, 150) : new Size(310, 310); }
        }
    }

    public class StaticTile : Tile
    {
        public StaticTileView DefaultView { get; } = new StaticTileView();

        internal override string DisplayText { get { return DefaultView.Text; } }
    }

    public class StaticTileView
    {
        public string Text { get; set; }
    }

    public class LiveTile : Tile
    {
        /// <summary>
        /// Live tiles show as empty labels in this stub because their frames are never read,
        /// whereas Infragistics shows and cycles the frame content.
        /// </summary>
        public LiveTileView DefaultView { get; } = new LiveTileView();
    }

    public class LiveTileView
    {
        public List<LiveTileFrameMedium> MediumFrames { get; } = new List<LiveTileFrameMedium>();
    }

    public class LiveTileFrameMedium
    {
        public object Content { get; set; }
    }

    public class TileMediumText01 { }

    public enum TileSize { Small, Medium, Wide, Large }

    [System.Flags]
    public enum TileSizing { None = 0, Small = 1, Medium = 2, Wide = 4, Large = 8 }
}
