/*
 * Holds the colors, gradient direction, flat or three-dimensional style and text hint for drawing
 * a control, and turns them into cached brushes and pens for its normal, hover, pressed and
 * hover-pressed looks. Each setter stores its value and raises PropertyChanged unless events are
 * suppressed, but no setter rebuilds the brushes. RefreshBrushes must be called with the area to
 * paint before any brush or pen getter returns non-null, and again after settings change.
 * SuppressEvents and ResumeEvents bracket batches such as CopyProperties, and InvalidateAll raises
 * one event afterwards. The enums and interfaces name the style choices, button states and what
 * styled objects and controls expose.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Text;
using System.Security.Permissions;

namespace CaldeNo.GHGraphics
{
    /// <summary>
    /// Settings plus the drawing objects built from them; as a Component it can be placed and
    /// edited on a designer surface like other components.
    /// </summary>
    [Serializable]
    public class GHGraphicalObject : Component, IGHGraphical
    {
        #region Event Handlers

        /// <summary>
        /// Only the sender is passed, so a listener cannot tell which setting changed and has to
        /// re-read or redraw everything.
        /// </summary>
        public delegate void PropertyChangedEventHandler(object sender);
        public event PropertyChangedEventHandler PropertyChanged;

        #endregion

        #region Local Variables

        /// <summary>
        /// Cached drawing objects, all null until the first RefreshBrushes call; each refresh
        /// disposes and replaces them.
        /// </summary>
        private Brush BaseBrushOBJ;
        private Brush HoverBrushOBJ;
        private Brush HoverDownBrushOBJ;
        private Brush DownBrushOBJ;
        private Brush FlatBaseBrushOBJ;
        private Brush FlatHoverBrushOBJ;
        private Brush FlatDownBrushOBJ;
        private Brush FlatHoverDownBrushOBJ;
        private SolidBrush BaseTextBrushOBJ;
        private SolidBrush HoverTextBrushOBJ;
        private SolidBrush DisabledTextBrushOBJ;
        private Pen BaseBorderPenOBJ;
        private Pen FocusBorderPenOBJ;
        private Pen DisabledBorderPenOBJ;
        /// <summary>
        /// Each gradient state has a top and bottom color; the default pressed pair swaps the base
        /// pair, DarkGray over FloralWhite instead of FloralWhite over DarkGray.
        /// </summary>
        private Color BaseColorTop_ = System.Drawing.Color.FloralWhite;
        private Color BaseColorBottom_ = System.Drawing.Color.DarkGray;
        private Color HoverColorTop_ = System.Drawing.Color.FloralWhite;
        private Color HoverColorBottom_ = System.Drawing.Color.Silver;
        private Color DownColorTop_ = System.Drawing.Color.DarkGray;
        private Color DownColorBottom_ = System.Drawing.Color.FloralWhite;
        private Color HoverDownColorTop_ = System.Drawing.Color.Silver;
        private Color HoverDownColorBottom_ = System.Drawing.Color.FloralWhite;
        /// <summary>
        /// Flat-style fills, which RefreshBrushes turns into solid brushes rather than gradients.
        /// </summary>
        private Color FlatBaseColor_ = System.Drawing.Color.FromArgb(235, 235, 235);
        private Color FlatHoverColor_ = System.Drawing.Color.White;
        private Color FlatDownColor_ = System.Drawing.Color.FromArgb(240, 247, 255);
        private Color FlatHoverDownColor_ = System.Drawing.Color.White;
        private Color ForeColor_ = System.Drawing.Color.Black;
        private Color HoverForeColor_ = System.Drawing.Color.Navy;
        private Color NormalBorderColor_ = System.Drawing.Color.SlateGray;
        private Color FocusBorderColor_ = System.Drawing.Color.RoyalBlue;
        private TextRenderingHint TextRenderingHint_ = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit;
        private GHFlatStyleEnum GHFlatStyleOBJ_ = GHFlatStyleEnum.ThreeDimensional;
        private LinearGradientMode GradientMode_ = LinearGradientMode.Vertical;

        #endregion

        #region Properties

        /// <summary>
        /// Direction shared by all four gradient brushes; a new value reaches them only at the next
        /// RefreshBrushes.
        /// </summary>
        public LinearGradientMode GradientMode
        {
            get
            {
                return GradientMode_;
            }
            set
            {
                GradientMode_ = value;
                // The non-short-circuit & evaluates both sides, but both are plain reads, so the
                // result matches &&.
                if (!SuspendEventsVar & PropertyChanged != null)
                    PropertyChanged.Invoke(this);
            }
        }
        /// <summary>
        /// Every setter follows this pattern: store, then notify unless suppressed; assigning the
        /// value already held still raises the event.
        /// </summary>
        public Color BaseColorTop { get { return BaseColorTop_; } set { BaseColorTop_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color BaseColorBottom { get { return BaseColorBottom_; } set { BaseColorBottom_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color DownColorTop { get { return DownColorTop_; } set { DownColorTop_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color DownColorBottom { get { return DownColorBottom_; } set { DownColorBottom_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color FlatBaseColor { get { return FlatBaseColor_; } set { FlatBaseColor_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color FlatDownColor { get { return FlatDownColor_; } set { FlatDownColor_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color FlatHoverColor { get { return FlatHoverColor_; } set { FlatHoverColor_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color FlatHoverDownColor { get { return FlatHoverDownColor_; } set { FlatHoverDownColor_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color FocusBorderColor { get { return FocusBorderColor_; } set { FocusBorderColor_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color ForeColor { get { return ForeColor_; } set { ForeColor_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color HoverColorTop { get { return HoverColorTop_; } set { HoverColorTop_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color HoverColorBottom { get { return HoverColorBottom_; } set { HoverColorBottom_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color HoverDownColorBottom { get { return HoverDownColorBottom_; } set { HoverDownColorBottom_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color HoverDownColorTop { get { return HoverDownColorTop_; } set { HoverDownColorTop_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color HoverForeColor { get { return HoverForeColor_; } set { HoverForeColor_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public Color NormalBorderColor { get { return NormalBorderColor_; } set { NormalBorderColor_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        public TextRenderingHint TextRenderingHint { get { return TextRenderingHint_; } set { TextRenderingHint_ = value; if (!SuspendEventsVar & PropertyChanged != null) PropertyChanged(this); } }
        
        /// <summary>
        /// Stored and announced only; RefreshBrushes builds both the gradient and the flat brushes
        /// whichever style is set.
        /// </summary>
        public GHFlatStyleEnum GHFlatStyle
        {
          get
          {
            return GHFlatStyleOBJ_;
          }
          set
          {
            GHFlatStyleOBJ_ = value;
            if (!SuspendEventsVar & PropertyChanged != null)
              PropertyChanged.Invoke(this);
          }
        }

        /// <summary>
        /// The returned brush stays owned by this object: the next RefreshBrushes disposes it, so
        /// callers should not hold it across a refresh.
        /// </summary>
        public Brush BaseBrush
        {
            get
            {
                return BaseBrushOBJ;
            }
        }

        public Brush HoverBrush
        {
            get
            {
                return HoverBrushOBJ;
            }
        }

        public Brush HoverDownBrush
        {
            get
            {
                return HoverDownBrushOBJ;
            }
        }

        public Brush DownBrush
        {
            get
            {
                return DownBrushOBJ;
            }
        }

        public Brush FlatBaseBrush
        {
            get
            {
                return FlatBaseBrushOBJ;
            }
        }

        public Brush FlatHoverBrush
        {
            get
            {
                return FlatHoverBrushOBJ;
            }
        }

        public Brush FlatDownBrush
        {
            get
            {
                return FlatDownBrushOBJ;
            }
        }

        public Brush FlatHoverDownBrush
        {
            get
            {
                return FlatHoverDownBrushOBJ;
            }
        }

        /// <summary>
        /// Text brushes are typed SolidBrush, so a caller can read or change their Color directly.
        /// </summary>
        public SolidBrush BaseTextBrush
        {
            get
            {
                return BaseTextBrushOBJ;
            }
        }

        public SolidBrush HoverTextBrush
        {
            get
            {
                return HoverTextBrushOBJ;
            }
        }

        /// <summary>
        /// Exposed as Brush although the backing field is a SolidBrush.
        /// </summary>
        public Brush DisabledTextBrush
        {
            get
            {
                return DisabledTextBrushOBJ;
            }
        }

        /// <summary>
        /// Pens built from a color alone are one unit wide.
        /// </summary>
        public Pen BaseBorderPen
        {
            get
            {
                return BaseBorderPenOBJ;
            }
        }

        public Pen FocusBorderPen
        {
            get
            {
                return FocusBorderPenOBJ;
            }
        }

        public Pen DisabledBorderPen
        {
            get
            {
                return DisabledBorderPenOBJ;
            }
        }

        #endregion

        #region Methods

        /// <summary>
        /// Copies all 19 settings through the public setters, so up to 19 PropertyChanged events
        /// fire unless SuppressEvents is called first. Brushes and pens are not copied;
        /// RefreshBrushes is still needed afterwards. A null argument throws on the first read,
        /// before anything has changed.
        /// </summary>
        public void CopyProperties(ref GHGraphicalObject graphicalObject)
        {
            this.BaseColorBottom = graphicalObject.BaseColorBottom;
            this.BaseColorTop = graphicalObject.BaseColorTop;
            this.DownColorBottom = graphicalObject.DownColorBottom;
            this.DownColorTop = graphicalObject.DownColorTop;
            this.FlatBaseColor = graphicalObject.FlatBaseColor;
            this.FlatDownColor = graphicalObject.FlatDownColor;
            this.FlatHoverColor = graphicalObject.FlatHoverColor;
            this.FlatHoverDownColor = graphicalObject.FlatHoverDownColor;
            this.FocusBorderColor = graphicalObject.FocusBorderColor;
            this.ForeColor = graphicalObject.ForeColor;
            this.GHFlatStyle = graphicalObject.GHFlatStyle;
            this.GradientMode = graphicalObject.GradientMode;
            this.HoverColorBottom = graphicalObject.HoverColorBottom;
            this.HoverColorTop = graphicalObject.HoverColorTop;
            this.HoverDownColorBottom = graphicalObject.HoverDownColorBottom;
            this.HoverDownColorTop = graphicalObject.HoverDownColorTop;
            this.HoverForeColor = graphicalObject.HoverForeColor;
            this.NormalBorderColor = graphicalObject.NormalBorderColor;
            this.TextRenderingHint = graphicalObject.TextRenderingHint;
        }

        /// <summary>
        /// Each gradient spans BrushRectangle: with (0, 0, 100, 30) and Vertical mode, the top
        /// color sits at y = 0 and the bottom color at y = 30, and the pattern tiles outside that
        /// band. A rectangle with zero width or height makes the LinearGradientBrush constructor
        /// throw ArgumentException.
        /// </summary>
        public void RefreshBrushes(Rectangle BrushRectangle)
        {
            // The brushes and pens of the previous refresh are released before they are replaced.
            foreach (IDisposable previous in new IDisposable[] { FlatBaseBrushOBJ, FlatHoverBrushOBJ, FlatHoverDownBrushOBJ, FlatDownBrushOBJ, BaseTextBrushOBJ, HoverTextBrushOBJ, DisabledTextBrushOBJ, BaseBorderPenOBJ, FocusBorderPenOBJ, DisabledBorderPenOBJ, BaseBrushOBJ, HoverBrushOBJ, DownBrushOBJ, HoverDownBrushOBJ })
                if (previous != null) previous.Dispose();
            // Solid brushes and pens depend only on colors, so the rectangle affects just the four
            // gradients below.
            this.FlatBaseBrushOBJ = new SolidBrush(this.FlatBaseColor);
            this.FlatHoverBrushOBJ = new SolidBrush(this.FlatHoverColor);
            this.FlatHoverDownBrushOBJ = new SolidBrush(this.FlatHoverDownColor);
            this.FlatDownBrushOBJ = new SolidBrush(this.FlatDownColor);
            this.BaseTextBrushOBJ = new SolidBrush(this.ForeColor);
            this.HoverTextBrushOBJ = new SolidBrush(this.HoverForeColor);
            // Disabled text and border use the system GrayText color, and no setting here changes
            // it.
            this.DisabledTextBrushOBJ = new SolidBrush(System.Drawing.SystemColors.GrayText);
            this.BaseBorderPenOBJ = new Pen(this.NormalBorderColor);
            this.FocusBorderPenOBJ = new Pen(this.FocusBorderColor);
            this.DisabledBorderPenOBJ = new Pen(System.Drawing.SystemColors.GrayText);
            this.BaseBrushOBJ = new LinearGradientBrush(BrushRectangle, this.BaseColorTop, this.BaseColorBottom, GradientMode);
            this.HoverBrushOBJ = new LinearGradientBrush(BrushRectangle, this.HoverColorTop, this.HoverColorBottom, GradientMode);
            this.DownBrushOBJ = new LinearGradientBrush(BrushRectangle, this.DownColorTop, this.DownColorBottom, GradientMode);
            this.HoverDownBrushOBJ = new LinearGradientBrush(BrushRectangle, this.HoverDownColorTop, this.HoverDownColorBottom, GradientMode);
        }

        /// <summary>
        /// Raises the event even while suppressed, so calling it after ResumeEvents announces a
        /// whole batch with one notification.
        /// </summary>
        public void InvalidateAll()
        {
            if (PropertyChanged != null)
                PropertyChanged.Invoke(this);
        }

        /// <summary>
        /// Read by every setter but not by InvalidateAll. Calls do not nest: one ResumeEvents
        /// clears it however many SuppressEvents came before.
        /// </summary>
        private bool SuspendEventsVar;

        /// <summary>
        /// Until ResumeEvents, setters change values silently, and listeners see nothing until
        /// InvalidateAll or a later setter call.
        /// </summary>
        public void SuppressEvents()
        {
            this.SuspendEventsVar = true;
        }

        /// <summary>
        /// Re-enabling does not replay the changes made while suppressed.
        /// </summary>
        public void ResumeEvents()
        {
            this.SuspendEventsVar = false;
        }
        #endregion

    }

    #region Enums

    /// <summary>
    /// Choice between the gradient brush set and the solid flat brush set.
    /// </summary>
    public enum GHFlatStyleEnum
    {
        ThreeDimensional,
        Flat
    }

    /// <summary>
    /// Thin or thick border choice.
    /// </summary>
    public enum GHBorderStyleEnum
    {
        Thin,
        Thick
    }

    /// <summary>
    /// Names the same four looks that the gradient and flat brush sets are built for.
    /// </summary>
    public enum GHButtonStateEnum
    {
        NormalState,
        HoverState,
        DownState,
        HoverDownState
    }

    #endregion

    #region Interfaces

    /// <summary>
    /// Covers the color, hint and style settings and CopyProperties; GradientMode and the brush and
    /// pen getters are not part of it.
    /// </summary>
    public interface IGHGraphical
    {
        Color BaseColorTop { get; set; }
        Color BaseColorBottom { get; set; }
        Color HoverColorTop { get; set; }
        Color HoverColorBottom { get; set; }
        Color DownColorTop { get; set; }
        Color DownColorBottom { get; set; }
        Color HoverDownColorTop { get; set; }
        Color HoverDownColorBottom { get; set; }
        Color FlatBaseColor { get; set; }
        Color FlatHoverColor { get; set; }
        Color FlatDownColor { get; set; }
        Color FlatHoverDownColor { get; set; }
        Color NormalBorderColor { get; set; }
        Color FocusBorderColor { get; set; }
        Color ForeColor { get; set; }
        Color HoverForeColor { get; set; }
        TextRenderingHint TextRenderingHint { get; set; }
        GHFlatStyleEnum GHFlatStyle { get; set; }
        void CopyProperties(ref GHGraphicalObject graphicalObject);
    }

    /// <summary>
    /// For controls that draw through a shared GHGraphicalObject and expose the Font used for their
    /// text.
    /// </summary>
    public interface IGHGraphicalControl
    {
        GHGraphicalObject GraphicalObject { get; set; }
        Font Font { get; set; }
    }

    #endregion

}
