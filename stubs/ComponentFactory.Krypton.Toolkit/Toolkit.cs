// Stand-in for ComponentFactory.Krypton.Toolkit (Krypton Toolkit, not served): each Krypton control is a plain
// subclass of the nearest WinForms control; the palette/values objects keep what the designers set and hand the
// text, image and colour on to the WinForms control; a ButtonSpec is a small Button on its control. No rendering
// of its own.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace ComponentFactory.Krypton.Toolkit
{
    public enum PaletteMode { Global, ProfessionalSystem, ProfessionalOffice2003, Office2007Blue, Office2007Silver, Office2007Black, Office2010Blue, Office2010Silver, Office2010Black, SparkleBlue, SparkleOrange, SparklePurple, Custom }
    public enum PaletteModeManager { ProfessionalSystem, ProfessionalOffice2003, Office2007Blue, Office2007Silver, Office2007Black, Office2010Blue, Office2010Silver, Office2010Black, SparkleBlue, SparkleOrange, SparklePurple, Custom }
    public enum PaletteBackStyle { PanelClient, PanelAlternate, PanelTabHeader, PanelCustom1, PanelCustom2, PanelCustom3, PanelCustom4, ControlClient, ControlAlternate, ControlGroupBox, ControlLightLight, ControlRibbonAppMenuBottom, GridBackgroundList, GridBackgroundSheet, GridHeaderRowList, HeaderPrimary, HeaderSecondary }
    public enum PaletteBorderStyle { ControlClient, ControlAlternate, ControlGroupBox, HeaderPrimary, HeaderSecondary }
    public enum ButtonStyle { Standalone, Alternate, LowProfile, BreadCrumb, ListItem, Command, Cluster, Gallery, NavigatorStack, NavigatorOverflow, NavigatorMini, InputControl, ButtonSpec, Form, FormClose, Custom1, Custom2, Custom3 }
    public enum LabelStyle { NormalControl, BoldControl, ItalicControl, TitleControl, NormalPanel, BoldPanel, ItalicPanel, TitlePanel, GroupBoxCaption, ToolTip, SuperTip, KeyTip, Custom1, Custom2, Custom3 }
    public enum HeaderStyle { Primary, Secondary, DockActive, DockInactive, Form, Calendar, Custom1, Custom2 }
    public enum VisualOrientation { Top, Bottom, Left, Right }
    public enum ButtonOrientation { Auto, FixedTop, FixedBottom, FixedLeft, FixedRight }
    public enum ButtonEnabled { Container, True, False }
    public enum ButtonCheckState { NotCheckButton, Unchecked, Checked }
    public enum TabStyle { HighProfile, StandardProfile, LowProfile, OneNote, Dock, DockAutoHidden, Custom1, Custom2, Custom3 }
    public enum TabBorderStyle { SquareEqualSmall, SquareEqualMedium, SquareEqualLarge, RoundedEqualSmall, RoundedEqualMedium, RoundedEqualLarge, RoundedOutsizeSmall, RoundedOutsizeMedium, RoundedOutsizeLarge, SlantEqualNear, SlantEqualFar, SlantEqualBoth, SmoothEqual, SmoothOutsize, OneNote }
    [Flags] public enum PaletteDrawBorders { Inherit = -1, None = 0, Top = 1, Bottom = 2, Left = 4, Right = 8, TopBottom = 3, LeftRight = 12, All = 15 }
    public enum PaletteButtonSpecStyle { Inherit, Generic, Close, Context, Next, Previous, ArrowLeft, ArrowRight, ArrowUp, ArrowDown, DropDown, PinVertical, PinHorizontal, FormClose, FormMin, FormMax, FormRestore, PendantClose, PendantMin, PendantRestore, WorkspaceMaximize, WorkspaceRestore, RibbonMinimize, RibbonExpand }
    public enum PaletteRelativeEdgeAlign { Inherit, Near, Far }
    public enum DataGridViewStyle { List, Sheet, Custom1, Mixed }

    /// <summary>Colours, fonts and borders that a designer sets on a Krypton state; kept, the first colour handed on.</summary>
    public class PaletteState
    {
        private readonly Control owner;
        private Color color1 = Color.Empty;
        public PaletteState() { }
        public PaletteState(Control owner) { this.owner = owner; }
        public Color Color1 { get { return color1; } set { color1 = value; if (owner != null && !value.IsEmpty) owner.BackColor = value; } }
        public Color Color2 { get; set; }
        public Font Font { get { return owner != null ? owner.Font : null; } set { if (owner != null && value != null) owner.Font = value; } }
        private PaletteState back, background, border, content, shortText, longText, headerPrimary;
        public PaletteState Back { get { return back ?? (back = new PaletteState(owner)); } }
        public PaletteState Background { get { return background ?? (background = new PaletteState(owner)); } }
        public PaletteState Border { get { return border ?? (border = new PaletteState()); } }
        public PaletteState Content { get { return content ?? (content = new PaletteState(owner)); } }
        public PaletteState ShortText { get { return shortText ?? (shortText = new PaletteState(owner)); } }
        public PaletteState LongText { get { return longText ?? (longText = new PaletteState(owner)); } }
        public PaletteState HeaderPrimary { get { return headerPrimary ?? (headerPrimary = new PaletteState()); } }
        public Padding Padding { get; set; }
        public PaletteDrawBorders DrawBorders { get; set; }
        public Color TextColor { get { return owner != null ? owner.ForeColor : Color.Empty; } set { if (owner != null) owner.ForeColor = value; } }
    }

    /// <summary>Text, extra text and image of a Krypton control; Text is the control's own Text.</summary>
    public class ContentValues
    {
        private readonly Control owner;
        private string text;
        public ContentValues(Control owner) { this.owner = owner; }
        public string Text { get { return owner != null ? owner.Text : text; } set { if (owner != null) owner.Text = value; else text = value; } }
        public string ExtraText { get; set; }
        public Image Image { get; set; }
        public Color ImageTransparentColor { get; set; }
        public string Heading { get { return Text; } set { Text = value; } }
        public string Description { get; set; }
        public HeaderValuesMap MapHeading { get; set; }
    }
    public enum HeaderValuesMap { None, Text, ExtraText, Heading, Description }

    public class KryptonForm : Form
    {
        public KryptonForm() { }
        public bool AllowFormChrome { get; set; }
        public bool AllowStatusStripMerge { get; set; }
        public PaletteMode PaletteMode { get; set; }
        public HeaderStyle HeaderStyle { get; set; }
        public bool UseDropShadow { get; set; }
        private ButtonSpecCollection<ButtonSpecAny> buttonSpecs;
        public ButtonSpecCollection<ButtonSpecAny> ButtonSpecs { get { return buttonSpecs ?? (buttonSpecs = new ButtonSpecCollection<ButtonSpecAny>(this)); } }
        private PaletteState stateCommon;
        public PaletteState StateCommon { get { return stateCommon ?? (stateCommon = new PaletteState()); } }
    }

    public class KryptonLabel : Label, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonLabel() { AutoSize = true; Values = new ContentValues(this); StateCommon = new PaletteState(this); StateNormal = new PaletteState(this); }
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)] public ContentValues Values { get; private set; }
        public PaletteState StateCommon { get; private set; }
        public PaletteState StateNormal { get; private set; }
        public LabelStyle LabelStyle { get; set; }
        public PaletteMode PaletteMode { get; set; }
        public VisualOrientation Orientation { get; set; }
        /// <summary>The control that takes the focus for this label's mnemonic.</summary>
        public Control Target { get; set; }
    }

    public class KryptonWrapLabel : Label, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonWrapLabel() { StateCommon = new PaletteState(this); }
        public LabelStyle LabelStyle { get; set; }
        public PaletteState StateCommon { get; private set; }
        public PaletteMode PaletteMode { get; set; }
    }

    public class KryptonLinkLabel : LinkLabel, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonLinkLabel() { AutoSize = true; Values = new ContentValues(this); }
        public ContentValues Values { get; private set; }
        public LabelStyle LabelStyle { get; set; }
    }

    public class KryptonTextBox : TextBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonTextBox() { StateCommon = new PaletteState(this); }
        public PaletteState StateCommon { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public string Hint { get; set; }
        private ButtonSpecCollection<ButtonSpecAny> buttonSpecs;
        public ButtonSpecCollection<ButtonSpecAny> ButtonSpecs { get { return buttonSpecs ?? (buttonSpecs = new ButtonSpecCollection<ButtonSpecAny>(this)); } }
    }

    public class KryptonCheckBox : CheckBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonCheckBox() { AutoSize = true; Values = new ContentValues(this); StateCommon = new PaletteState(this); }
        public ContentValues Values { get; private set; }
        public PaletteState StateCommon { get; private set; }
        public LabelStyle LabelStyle { get; set; }
    }

    public class KryptonRadioButton : RadioButton, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonRadioButton() { AutoSize = true; Values = new ContentValues(this); StateCommon = new PaletteState(this); }
        public ContentValues Values { get; private set; }
        public PaletteState StateCommon { get; private set; }
        public LabelStyle LabelStyle { get; set; }
    }

    public class KryptonButton : Button, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonButton() { Values = new ContentValues(this); StateCommon = new PaletteState(this); }
        public ContentValues Values { get; private set; }
        public PaletteState StateCommon { get; private set; }
        public ButtonStyle ButtonStyle { get; set; }
        public PaletteMode PaletteMode { get; set; }
        public VisualOrientation Orientation { get; set; }
    }

    public class KryptonPanel : Panel, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonPanel() { StateCommon = new PaletteState(this); StateNormal = new PaletteState(this); }
        public PaletteState StateCommon { get; private set; }
        public PaletteState StateNormal { get; private set; }
        public PaletteBackStyle PanelBackStyle { get; set; }
        public PaletteMode PaletteMode { get; set; }
    }

    public class KryptonGroupPanel : KryptonPanel { }

    /// <summary>A panel with an inner client panel (Panel) that takes the child controls.</summary>
    public class KryptonGroup : Control, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonGroup()
        {
            Panel = new KryptonGroupPanel { Dock = DockStyle.Fill };
            Controls.Add(Panel);
            StateCommon = new PaletteState(this);
            StateNormal = new PaletteState(this);
        }
        public KryptonGroupPanel Panel { get; private set; }
        public PaletteState StateCommon { get; private set; }
        public PaletteState StateNormal { get; private set; }
        public PaletteBackStyle GroupBackStyle { get; set; }
        public PaletteBorderStyle GroupBorderStyle { get; set; }
        public PaletteMode PaletteMode { get; set; }
    }

    public class KryptonGroupBox : GroupBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonGroupBox()
        {
            Panel = new KryptonGroupPanel { Dock = DockStyle.Fill };
            Controls.Add(Panel);
            Values = new ContentValues(this);
            StateCommon = new PaletteState(this);
        }
        public KryptonGroupPanel Panel { get; private set; }
        public ContentValues Values { get; private set; }
        public PaletteState StateCommon { get; private set; }
        public LabelStyle CaptionStyle { get; set; }
        public PaletteBackStyle GroupBackStyle { get; set; }
        public PaletteBorderStyle GroupBorderStyle { get; set; }
        /// <summary>A size set while the designer held the layout leaves the client panel at its first size: fill it now.</summary>
        protected override void OnCreateControl() { base.OnCreateControl(); PerformLayout(); }
    }

    /// <summary>A header group: a heading label above an inner client panel (Panel) that takes the child controls.</summary>
    public class KryptonHeaderGroup : Control, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        private readonly Label heading = new Label { Dock = DockStyle.Top, AutoSize = false, Height = 22, TextAlign = ContentAlignment.MiddleLeft };
        private readonly Label secondary = new Label { Dock = DockStyle.Bottom, AutoSize = false, Height = 20, Visible = false };
        public KryptonHeaderGroup()
        {
            Panel = new KryptonGroupPanel { Dock = DockStyle.Fill };
            Controls.Add(Panel);
            Controls.Add(secondary);
            Controls.Add(heading);
            ValuesPrimary = new ContentValues(heading);
            ValuesSecondary = new ContentValues(secondary);
            StateCommon = new PaletteState(this);
            StateNormal = new PaletteState(this);
            ButtonSpecs = new ButtonSpecCollection<ButtonSpecHeaderGroup>(heading);
        }
        public KryptonGroupPanel Panel { get; private set; }
        public ContentValues ValuesPrimary { get; private set; }
        public ContentValues ValuesSecondary { get; private set; }
        public PaletteState StateCommon { get; private set; }
        public PaletteState StateNormal { get; private set; }
        public ButtonSpecCollection<ButtonSpecHeaderGroup> ButtonSpecs { get; private set; }
        public bool HeaderVisiblePrimary { get { return heading.Visible; } set { heading.Visible = value; } }
        public bool HeaderVisibleSecondary { get { return secondary.Visible; } set { secondary.Visible = value; } }
        public HeaderStyle HeaderStylePrimary { get; set; }
        public HeaderStyle HeaderStyleSecondary { get; set; }
        public VisualOrientation HeaderPositionPrimary { get; set; }
        public PaletteBackStyle GroupBackStyle { get; set; }
        public PaletteBorderStyle GroupBorderStyle { get; set; }
        public PaletteMode PaletteMode { get; set; }
        public bool Collapsed { get; set; }
        public bool AutoCollapseArrow { get; set; }
    }

    public class KryptonHeader : Label, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonHeader()
        {
            AutoSize = false; Dock = DockStyle.Top; Height = 30; TextAlign = ContentAlignment.MiddleLeft;
            Values = new ContentValues(this); StateCommon = new PaletteState(this);
            ButtonSpecs = new ButtonSpecCollection<ButtonSpecAny>(this);
        }
        public ContentValues Values { get; private set; }
        public PaletteState StateCommon { get; private set; }
        public HeaderStyle HeaderStyle { get; set; }
        public VisualOrientation Orientation { get; set; }
        public ButtonSpecCollection<ButtonSpecAny> ButtonSpecs { get; private set; }
    }

    public class KryptonBorderEdge : Control, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonBorderEdge() { Size = new Size(50, 1); BackColor = SystemColors.ControlDark; }
        public Orientation Orientation { get; set; }
        public PaletteBorderStyle BorderStyle { get; set; }
        public PaletteState StateCommon { get { return new PaletteState(this); } }
    }

    public class KryptonListBox : ListBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonListBox() { StateCommon = new PaletteState(this); }
        public PaletteState StateCommon { get; private set; }
        public PaletteBackStyle BackStyle { get; set; }
        public ButtonStyle ItemStyle { get; set; }
        public PaletteMode PaletteMode { get; set; }
        /// <summary>The inner list: this control itself.</summary>
        public ListBox ListBox { get { return this; } }
    }

    public class KryptonCheckedListBox : CheckedListBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonCheckedListBox() { StateCommon = new PaletteState(this); }
        public PaletteState StateCommon { get; private set; }
        public PaletteBackStyle BackStyle { get; set; }
        public ButtonStyle ItemStyle { get; set; }
    }

    /// <summary>An item of a Krypton list: short text, long text and image; shows its short text.</summary>
    public class KryptonListItem : Component
    {
        public KryptonListItem() { }
        public KryptonListItem(string shortText) { ShortText = shortText; }
        public KryptonListItem(string shortText, string longText) { ShortText = shortText; LongText = longText; }
        public string ShortText { get; set; }
        public string LongText { get; set; }
        public Image Image { get; set; }
        public Color ImageTransparentColor { get; set; }
        public object Tag { get; set; }
        public override string ToString() { return ShortText ?? string.Empty; }
    }

    public class KryptonComboBox : ComboBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonComboBox() { StateCommon = new PaletteState(this); }
        public PaletteState StateCommon { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        private ButtonSpecCollection<ButtonSpecAny> buttonSpecs;
        public ButtonSpecCollection<ButtonSpecAny> ButtonSpecs { get { return buttonSpecs ?? (buttonSpecs = new ButtonSpecCollection<ButtonSpecAny>(this)); } }
    }

    public class KryptonNumericUpDown : NumericUpDown
    {
        public KryptonNumericUpDown() { StateCommon = new PaletteState(this); }
        public PaletteState StateCommon { get; private set; }
    }

    public class KryptonDataGridView : DataGridView
    {
        public KryptonDataGridView() { StateCommon = new PaletteState(this); }
        public PaletteState StateCommon { get; private set; }
        public GridStyles GridStyles { get; } = new GridStyles();
        public bool HideOuterBorders { get; set; }
        public PaletteMode PaletteMode { get; set; }
    }

    public class GridStyles { public DataGridViewStyle Style { get; set; } public PaletteBackStyle StyleBackground { get; set; } }

    public class KryptonSplitterPanel : KryptonPanel { }

    public class KryptonSplitContainer : SplitContainer, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonSplitContainer()
        {
            StateCommon = new PaletteState(this);
            Panel1 = new KryptonSplitterPanel { Dock = DockStyle.Fill };
            Panel2 = new KryptonSplitterPanel { Dock = DockStyle.Fill };
            base.Panel1.Controls.Add(Panel1);
            base.Panel2.Controls.Add(Panel2);
        }
        /// <summary>The client panels: each fills one side of the split.</summary>
        public new KryptonSplitterPanel Panel1 { get; private set; }
        public new KryptonSplitterPanel Panel2 { get; private set; }
        public PaletteState StateCommon { get; private set; }
        public PaletteMode PaletteMode { get; set; }
        public PaletteBackStyle ContainerBackStyle { get; set; }
        public PaletteBackStyle SeparatorStyle { get; set; }
    }

    public class KryptonTreeView : TreeView, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonTreeView() { StateCommon = new PaletteState(this); }
        public PaletteState StateCommon { get; private set; }
        public PaletteBackStyle BackStyle { get; set; }
        public ButtonStyle ItemStyle { get; set; }
        /// <summary>The inner tree: this control itself.</summary>
        public TreeView TreeView { get { return this; } }
    }

    public class KryptonTreeNode : TreeNode
    {
        public KryptonTreeNode() { }
        public KryptonTreeNode(string text) : base(text) { }
        public string LongText { get; set; }
    }

    public class KryptonContextMenu : Component
    {
        public void Show(Control c, Point p) { }
    }

    /// <summary>The dialog captions that Krypton translates; kept as plain English defaults.</summary>
    public class KryptonManagerStrings
    {
        public string OK { get; set; } = "OK";
        public string Cancel { get; set; } = "Cancel";
        public string Yes { get; set; } = "Yes";
        public string No { get; set; } = "No";
        public string Abort { get; set; } = "Abort";
        public string Retry { get; set; } = "Retry";
        public string Ignore { get; set; } = "Ignore";
        public string Close { get; set; } = "Close";
    }

    public class KryptonManager : Component
    {
        private static readonly KryptonManagerStrings strings = new KryptonManagerStrings();
        public KryptonManager() { }
        public KryptonManager(IContainer container) { if (container != null) container.Add(this); }
        public PaletteModeManager GlobalPaletteMode { get; set; }
        public static KryptonManagerStrings Strings { get { return strings; } }
        public KryptonManagerStrings GlobalStrings { get { return strings; } }
    }

    public static class KryptonMessageBox
    {
        public static DialogResult Show(string text) { return MessageBox.Show(text); }
        public static DialogResult Show(string text, string caption) { return MessageBox.Show(text, caption); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) { return MessageBox.Show(text, caption, buttons); }
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) { return MessageBox.Show(text, caption, buttons, icon); }
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) { return MessageBox.Show(owner, text, caption, buttons, icon); }
    }

    /// <summary>A button shown in a Krypton header or box: a Button docked at the right of its control, that raises Click.</summary>
    public class ButtonSpec : Component
    {
        internal readonly Button Button = new Button { Dock = DockStyle.Right, AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, MinimumSize = new Size(22, 0), BackColor = SystemColors.Control };
        private ButtonEnabled enabled = ButtonEnabled.True;
        private bool visible = true;
        public ButtonSpec()
        {
            Button.Click += (s, e) =>
            {
                if (Checked != ButtonCheckState.NotCheckButton) Checked = Checked == ButtonCheckState.Checked ? ButtonCheckState.Unchecked : ButtonCheckState.Checked;
                PerformClick();
            };
        }
        public string Text { get { return Button.Text; } set { Button.Text = value; } }
        public string ExtraText { get; set; }
        public Image Image { get { return Button.Image; } set { Button.Image = value; } }
        public Color ImageTransparentColor { get; set; }
        public string ToolTipTitle { get; set; }
        public string ToolTipBody { get; set; }
        public PaletteButtonSpecStyle Type { get; set; }
        public PaletteButtonSpecStyle Style { get; set; }
        public PaletteRelativeEdgeAlign Edge { get; set; }
        public ButtonOrientation Orientation { get; set; }
        /// <summary>False disables the button; True and Container (the control's own state) leave it enabled.</summary>
        public ButtonEnabled Enabled { get { return enabled; } set { enabled = value; Button.Enabled = value != ButtonEnabled.False; } }
        /// <summary>A check button (Checked or Unchecked) changes its state on each click, before Click.</summary>
        public ButtonCheckState Checked { get; set; }
        public bool Visible { get { return visible; } set { visible = Button.Visible = value; } }
        public string UniqueName { get; set; }
        public object Tag { get; set; }
        public ContextMenuStrip ContextMenuStrip { get; set; }
        public KryptonContextMenu KryptonContextMenu { get; set; }
        public event EventHandler Click;
        public void PerformClick() { Click?.Invoke(this, EventArgs.Empty); }
    }
    public class ButtonSpecAny : ButtonSpec { }
    public class ButtonSpecHeaderGroup : ButtonSpec { public HeaderLocation HeaderLocation { get; set; } }
    public enum HeaderLocation { PrimaryHeader, SecondaryHeader }

    /// <summary>The ButtonSpecs of a control: each one added shows its button on the control (host).</summary>
    public class ButtonSpecCollection<T> : List<T> where T : ButtonSpec
    {
        private readonly Control host;
        public ButtonSpecCollection(Control host) { this.host = host; }
        public new void AddRange(IEnumerable<T> specs)
        {
            base.AddRange(specs);
            foreach (var spec in specs) { host.Controls.Add(spec.Button); spec.Button.SendToBack(); }
        }
    }
}
