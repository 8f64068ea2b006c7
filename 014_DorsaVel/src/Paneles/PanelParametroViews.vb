' Ways a parameter is given: as a constant, an expression or a business item.
Namespace Paneles
Public Enum PanelParametroViews
    Constant
    Expression
    BusinessItem
End Enum
End Namespace
