// Stand-in for the Sydadex White colour theme of DevExpress WPF (not in the tree): an assembly that
// SydadexApplication.LoadTheme finds beside the program and registers; it holds no styles.
namespace Sydadex.Themes.SydadexWhite {
}
