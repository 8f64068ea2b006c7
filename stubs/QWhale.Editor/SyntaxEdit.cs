// Stand-in for the QWhale editor (QWhale.Editor.SyntaxEdit, QWhale.Common, QWhale.Syntax.Schemes; not served):
// SyntaxEdit is a plain multi-line TextBox; the lexer, gutter and brace settings are kept and not drawn.
using System.ComponentModel;
using System.Windows.Forms;

namespace QWhale.Common
{
    /// <summary>
    /// Supplies the editor's option enums and settings holders; Selection passes its text straight
    /// to the owning TextBox's selection.
    /// </summary>
    public enum EditBorderStyle { None, Default, Fixed3D, FixedSingle, Flat }
}

namespace QWhale.Syntax.Schemes
{
    /// <summary>Holds the XML scheme of a language; no highlighting is done.</summary>
    public class LanguageParser : Component
    {
        public int DefaultState { get; set; }
        public string XmlScheme { get; set; }
    }
}

namespace QWhale.Editor.TextSource
{
    [System.Flags] public enum BracesOptions { None = 0, Highlight = 1, HighlightBounds = 2, TempHighlight = 4, All = 7 }
}

namespace QWhale.Editor
{
    [System.Flags] public enum GutterOptions { None = 0, PaintLineNumbers = 1, PaintLinesOnGutter = 2, PaintBookMarks = 4, PaintLineModificators = 8 }

    public class Gutter
    {
        public bool Visible { get; set; } = true;
        public GutterOptions Options { get; set; }
        public void ResetLineModificatorChangedColor() { }
    }

    public class Braces { public QWhale.Editor.TextSource.BracesOptions BracesOptions { get; set; } }

    public class Selection
    {
        private readonly TextBox owner;
        public Selection(TextBox owner) { this.owner = owner; }
        public string SelectedText { get { return owner.SelectedText; } set { owner.SelectedText = value; } }
    }

    public class SyntaxEdit : TextBox
    {
        public SyntaxEdit() { Multiline = true; ScrollBars = ScrollBars.Both; WordWrap = false; AcceptsTab = true; AcceptsReturn = true; Selection = new Selection(this); }
        public SyntaxEdit(IContainer container) : this() { if (container != null) container.Add(this); }
        public new QWhale.Common.EditBorderStyle BorderStyle
        {
            // Only None survives a round trip: any other style is set as Fixed3D and reads back as
            // Default.
            get { return base.BorderStyle == System.Windows.Forms.BorderStyle.None ? QWhale.Common.EditBorderStyle.None : QWhale.Common.EditBorderStyle.Default; }
            set { base.BorderStyle = value == QWhale.Common.EditBorderStyle.None ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.Fixed3D; }
        }
        public System.Drawing.Color BorderColor { get; set; }
        public Component Lexer { get; set; }
        public Gutter Gutter { get; } = new Gutter();
        public Braces Braces { get; } = new Braces();
        public Selection Selection { get; private set; }
    }
}
