' Grid layouts: table or card.
Namespace Reports
Public Enum DralaZaGridViewKinds
    Table
    Card
End Enum
End Namespace
