// Stand-in for ComponentFactory.Krypton.Navigator (Krypton Navigator, not served): KryptonNavigator is a plain
// TabControl whose pages are KryptonPage (TabPage); the bar/button/header settings are kept and not drawn; a page's
// ButtonSpecs are small Buttons on the page.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using ComponentFactory.Krypton.Toolkit;

namespace ComponentFactory.Krypton.Navigator
{
    public enum NavigatorMode { BarTabGroup, BarTabOnly, BarRibbonTabGroup, BarRibbonTabOnly, BarCheckButtonGroupOutside, BarCheckButtonGroupInside, BarCheckButtonGroupOnly, BarCheckButtonOnly, HeaderBarCheckButtonGroup, HeaderBarCheckButtonHeaderGroup, HeaderBarCheckButtonOnly, HeaderGroup, HeaderGroupTab, Group, Panel, StackCheckButtonGroup, StackCheckButtonHeaderGroup, OutlookFull, OutlookMini }
    public enum ButtonDisplay { Hide, ShowDisabled, ShowEnabled, Logic }
    public enum ButtonDisplayLogic { None, Context, NextPrevious, ContextNextPrevious }
    public enum MapKryptonPageText { None, Text, TextTitle, TextTitleDescription, TextDescription, Title, TitleText, TitleDescription, Description, DescriptionText, DescriptionTitle, ToolTipTitle, ToolTipBody }
    public enum MapKryptonPageImage { None, Small, SmallMedium, SmallMediumLarge, Medium, MediumSmall, Large, LargeMedium }
    public enum CloseButtonAction { None, RemovePage, RemovePageAndDispose, HidePage }
    public enum ContextButtonAction { None, SelectPage }
    public enum DirectionButtonAction { None, SelectPage, MoveBar, ModeAppropriateAction }
    public enum BarMultiline { Singleline, Multiline, Exactline, Shrinkline, Expandline }
    public enum BarItemSizing { Individual, SameHeight, SameWidth, SameWidthAndHeight }

    public class KryptonPage : TabPage, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        public KryptonPage() { }
        public KryptonPage(string text) : base(text) { }
        public string TextTitle { get; set; }
        public string TextDescription { get; set; }
        public string ToolTipTitle { get; set; }
        public Image ImageSmall { get; set; }
        public Image ImageMedium { get; set; }
        public Image ImageLarge { get; set; }
        public string UniqueName { get; set; }
        public int LastVisibleSet { get; set; }
        public Size AutoHiddenSlideSize { get; set; }
        public int Flags { get; set; }
        public LabelStyle ToolTipStyle { get; set; }
        public KryptonContextMenu KryptonContextMenu { get; set; }
        private ButtonSpecCollection<ButtonSpecAny> buttonSpecs;
        public ButtonSpecCollection<ButtonSpecAny> ButtonSpecs { get { return buttonSpecs ?? (buttonSpecs = new ButtonSpecCollection<ButtonSpecAny>(this)); } }
        /// <summary>
        /// Each read builds a new PaletteState on the page, so Color2, Padding and borders set
        /// through it are lost, while Color1, font and text colour still reach the page; Krypton
        /// keeps one state object per page.
        /// </summary>
        public PaletteState StateCommon { get { return new PaletteState(this); } }
    }

    /// <summary>Keeps the bar, button, header, group and panel settings of a navigator.</summary>
    public class NavigatorSettings
    {
        public VisualOrientation BarOrientation { get; set; }
        public VisualOrientation ItemOrientation { get; set; }
        public TabStyle TabStyle { get; set; }
        public TabBorderStyle TabBorderStyle { get; set; }
        public BarMultiline BarMultiline { get; set; }
        public BarItemSizing ItemSizing { get; set; }
        public MapKryptonPageImage BarMapImage { get; set; }
        public MapKryptonPageText BarMapText { get; set; }
        public MapKryptonPageText BarMapExtraText { get; set; }
        public ButtonStyle CheckButtonStyle { get; set; }
        public ButtonDisplay ContextButtonDisplay { get; set; }
        public ButtonDisplay CloseButtonDisplay { get; set; }
        public ButtonDisplay NextButtonDisplay { get; set; }
        public ButtonDisplay PreviousButtonDisplay { get; set; }
        public CloseButtonAction CloseButtonAction { get; set; }
        public ContextButtonAction ContextButtonAction { get; set; }
        public DirectionButtonAction NextButtonAction { get; set; }
        public DirectionButtonAction PreviousButtonAction { get; set; }
        public MapKryptonPageText ContextMenuMapText { get; set; }
        public MapKryptonPageImage ContextMenuMapImage { get; set; }
        public ButtonDisplayLogic ButtonDisplayLogic { get; set; }
        public bool HeaderVisiblePrimary { get; set; }
        public bool HeaderVisibleSecondary { get; set; }
        public bool HeaderVisibleBar { get; set; }
        public HeaderStyle HeaderStylePrimary { get; set; }
        public HeaderStyle HeaderStyleSecondary { get; set; }
        public HeaderStyle HeaderStyleBar { get; set; }
        public ContentValues HeaderValuesPrimary { get; } = new ContentValues(null);
        public ContentValues HeaderValuesSecondary { get; } = new ContentValues(null);
        public PaletteBackStyle GroupBackStyle { get; set; }
        public PaletteBorderStyle GroupBorderStyle { get; set; }
        public PaletteBackStyle PanelBackStyle { get; set; }
        public bool ShowContextMenu { get; set; }
    }

    public class KryptonNavigator : TabControl, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { } void ISupportInitialize.EndInit() { }
        private readonly NavigatorSettings settings = new NavigatorSettings();
        public KryptonNavigator() { Pages = new KryptonPageCollection(this); StateCommon = new PaletteState(this); }
        public KryptonPageCollection Pages { get; private set; }
        /// <summary>
        /// Bar, Button, Header, Group, Panel and Stack all return the same NavigatorSettings in
        /// this stub, unlike Krypton, where each is its own settings object.
        /// </summary>
        public NavigatorSettings Bar { get { return settings; } }
        public NavigatorSettings Button { get { return settings; } }
        public NavigatorSettings Header { get { return settings; } }
        public NavigatorSettings Group { get { return settings; } }
        public NavigatorSettings Panel { get { return settings; } }
        public NavigatorSettings Stack { get { return settings; } }
        public NavigatorMode NavigatorMode { get; set; }
        public PaletteMode PaletteMode { get; set; }
        public PaletteState StateCommon { get; private set; }
        public bool AllowPageDrag { get; set; }
        public bool AllowTabFocus { get; set; }
        public bool AllowPageReorder { get; set; }
        public PaletteBackStyle PageBackStyle { get; set; }
        public string UniqueName { get; set; }
        public KryptonPage SelectedPage { get { return (KryptonPage)SelectedTab; } set { SelectedTab = value; } }
        public event EventHandler SelectedPageChanged;
        public event EventHandler<CloseActionEventArgs> CloseAction;
        protected override void OnSelectedIndexChanged(EventArgs e) { base.OnSelectedIndexChanged(e); SelectedPageChanged?.Invoke(this, e); }
        /// <summary>
        /// Nothing in this stub calls OnCloseAction, so CloseAction is never raised; Krypton raises
        /// it when a page's close button is pressed.
        /// </summary>
        protected void OnCloseAction(CloseActionEventArgs e) { CloseAction?.Invoke(this, e); }
    }

    /// <summary>The pages of a navigator: its TabPages, typed as KryptonPage.</summary>
    public class KryptonPageCollection : IEnumerable<KryptonPage>
    {
        private readonly TabControl owner;
        public KryptonPageCollection(TabControl owner) { this.owner = owner; }
        public int Count { get { return owner.TabPages.Count; } }
        public KryptonPage this[int index] { get { return (KryptonPage)owner.TabPages[index]; } }
        public KryptonPage this[string uniqueName] { get { foreach (KryptonPage p in this) if (p.UniqueName == uniqueName || p.Name == uniqueName) return p; return null; } }
        public void Add(KryptonPage page) { owner.TabPages.Add(page); }
        public void AddRange(KryptonPage[] pages) { owner.TabPages.AddRange(pages); }
        public void Insert(int index, KryptonPage page) { owner.TabPages.Insert(index, page); }
        public void Remove(KryptonPage page) { owner.TabPages.Remove(page); }
        public void RemoveAt(int index) { owner.TabPages.RemoveAt(index); }
        public void Clear() { owner.TabPages.Clear(); }
        public bool Contains(KryptonPage page) { return owner.TabPages.Contains(page); }
        public int IndexOf(KryptonPage page) { return owner.TabPages.IndexOf(page); }
        public IEnumerator<KryptonPage> GetEnumerator() { foreach (TabPage p in owner.TabPages) yield return (KryptonPage)p; }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class CloseActionEventArgs : CancelEventArgs
    {
        public CloseActionEventArgs(KryptonPage item, int index, CloseButtonAction action) { Item = item; Index = index; Action = action; }
        public KryptonPage Item { get; private set; }
        public int Index { get; private set; }
        public CloseButtonAction Action { get; set; }
    }
}
