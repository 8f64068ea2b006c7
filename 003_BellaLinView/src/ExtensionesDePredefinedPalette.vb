' Maps a predefined palette to the ChartPalette enum member whose display text equals the
' palette's name.
Imports DevExpress.Xpf.Charts
Imports ObviDex

Module ExtensionesDePredefinedPalette

  <System.Runtime.CompilerServices.Extension()>
  Public Function ChartPalete(palette As PredefinedPalette) As ChartPalette
    Dim chartPaletteEnumItem = From cp In Wpf.EnumItem(Of ChartPalette).GetValues Where Not cp.Value = ChartPalette.[Default] AndAlso cp.Display.Equals(palette.PaletteName)
    ' With no match, FirstOrDefault yields the enum's zero value.
    Return chartPaletteEnumItem.Select(Function(cp) cp.Value).FirstOrDefault
  End Function

End Module
