' Receivers for business items, and expression receivers that also accept plain business items.
Imports Sydadex.Sql
Imports ValmeZo

Namespace Reports
Public Interface IBusinessItemReceiver
    Sub RecibirObjeto(o As ICommonBusinessItem)
End Interface

Public Interface IExpressionReceiver
    Inherits IBusinessItemReceiver
    Sub RecibirExpresion(exp As IExpression)
End Interface

End Namespace
