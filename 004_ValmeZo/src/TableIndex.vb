' Holds the descriptive data of one table index and formats it as localized, multi-line text in
' the same layout as the constraint description. Callers set the properties. HasConstraint derives
' from ConstraintName. Description reads every property except ConstraintName.
Option Explicit On
Option Strict On
Imports Sydadex.Sql
Public Class TableIndex

       Private _Name As String
       Private _IsClustered As Boolean
       Private _IsUnique As Boolean
       Private _IsPrimary As Boolean
       Private _IsDisabled As Boolean
       Private _Schema As String
       Private _Table As String
       Private _Column As String
       ''' <summary>
       ''' Only a value of exactly 1 makes Description print the single Column name instead of the
       ''' count.
       ''' </summary>
       Private _ColumnsCount As Integer
       ''' <summary>
       ''' Names the constraint tied to this index, if any. HasConstraint treats an empty value as
       ''' meaning no constraint.
       ''' </summary>
       Private _ConstraintName As String

#Region "Properties"

       Public Property Name() As String
           Get
               Return _Name
           End Get
           Set(ByVal Value As String)
               _Name = Value
           End Set
       End Property
       Public Property IsClustered() As Boolean
           Get
               Return _IsClustered
           End Get
           Set(ByVal Value As Boolean)
               _IsClustered = Value
           End Set
       End Property
       Public Property IsUnique() As Boolean
           Get
               Return _IsUnique
           End Get
           Set(ByVal Value As Boolean)
               _IsUnique = Value
           End Set
       End Property

       Public Property IsPrimary() As Boolean
           Get
               Return _IsPrimary
           End Get
           Set(ByVal Value As Boolean)
               _IsPrimary = Value
           End Set
       End Property

       Public Property IsDisabled() As Boolean
           Get
               Return _IsDisabled
           End Get
           Set(ByVal Value As Boolean)
               _IsDisabled = Value
           End Set
       End Property


       Public Property Schema() As String
           Get
               Return _Schema
           End Get
           Set(ByVal Value As String)
               _Schema = Value
           End Set
       End Property
       Public Property Table() As String
           Get
               Return _Table
           End Get
           Set(ByVal Value As String)
               _Table = Value
           End Set
       End Property
       Public Property Column() As String
           Get
               Return _Column
           End Get
           Set(ByVal Value As String)
               _Column = Value
           End Set
       End Property
       Public Property ColumnsCount() As Integer
           Get
               Return _ColumnsCount
           End Get
           Set(ByVal Value As Integer)
               _ColumnsCount = Value
           End Set
       End Property
       Public Property ConstraintName() As String
           Get
               Return _ConstraintName
           End Get
           Set(ByVal Value As String)
               _ConstraintName = Value
           End Set
       End Property

       ''' <summary>
       ''' Returns True only when ConstraintName holds text, as judged by the IsNullOrEmpty
       ''' extension.
       ''' </summary>
       Public Function HasConstraint() As Boolean
           Return Not Me.ConstraintName.IsNullOrEmpty
       End Function
#End Region


       ''' <summary>
       ''' Prints the index name, the table with its column or column count, and then the four
       ''' flags. Each flag is serialized with SydadexSerialize.
       ''' </summary>
       Public Function Description() As String
           Dim sb As New Text.StringBuilder

           sb.AppendLine(String.Format(Language.Literals.IndexNameColonParameter, Name))


           sb.AppendLine()
           sb.AppendLine(String.Format(Language.Literals.TableColonParameterDotParameter, Schema.EncorchetaSiToca, Table.EncorchetaSiToca))
           ' For example, a count of 1 prints the Column name; 2, or an unset 0, prints the number
           ' instead.
           If ColumnsCount = 1 Then
               sb.AppendLine(String.Format(Language.Literals.ColumnColonParameter, Column))
           Else
               sb.AppendLine(String.Format(Language.Literals.ColumnCountColonParameter, ColumnsCount))
           End If

           sb.AppendLine()
           sb.AppendLine(String.Format(Language.Literals.IsPrimaryKeyColonParameter, Me.IsPrimary.SydadexSerialize))
           sb.AppendLine(String.Format(Language.Literals.IsUniqueColonParameter, Me.IsUnique.SydadexSerialize))
           sb.AppendLine(String.Format(Language.Literals.IsClusteredColonParameter, Me.IsClustered.SydadexSerialize))

           ' Unlike the flags above, this line has no blank line before it, so the four flags
           ' print as one block.
           sb.AppendLine(String.Format(Language.Literals.IsDisabledColonParameter, Me.IsDisabled.SydadexSerialize))

           Return sb.ToString
       End Function

   End Class
