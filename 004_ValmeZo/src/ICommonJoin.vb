Imports Sydadex.Sql

''' <summary>
''' Extends IJoinVerifiable with a settable JoinSubType for the join.
''' </summary>
Public Interface ICommonJoin
    Inherits IJoinVerifiable
    Property JoinSubtype As JoinSubType
End Interface
