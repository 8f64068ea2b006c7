// Stand-in for Alternet.Editor.Wpf: the caret navigation interface of an editor's text source.
namespace Alternet.Editor.Wpf {
    public interface INavigate {
        /// <summary>Caret position: X is the column, Y the line.</summary>
        System.Drawing.Point Position { get; set; }
    }
}
