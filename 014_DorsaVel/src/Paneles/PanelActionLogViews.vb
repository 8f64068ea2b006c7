' Views of an action log panel: messages, SydadexSql or Sql.
Namespace Paneles
Public Enum PanelActionLogViews
    Messages
    SydadexSql
    Sql
End Enum
End Namespace
