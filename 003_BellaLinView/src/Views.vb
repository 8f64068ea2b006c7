''' <summary>
''' What the side of the window content shows: the catalog or the dashboard's reports.
''' </summary>
Public Enum DashboardNavigatorViews
    Catalog
    Reports
End Enum

''' <summary>
''' The pages of a panel's properties dialog.
''' </summary>
Public Enum VistasPropiedadesPanel
    Main
    Panel
    DataInput
    Database
    SearchCriteria
    FontProperties
End Enum
