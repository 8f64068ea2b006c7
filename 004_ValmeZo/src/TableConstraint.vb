' Holds the descriptive data of one database table constraint and turns it into a localized,
' multi-line text through Description. Callers fill the settable properties. IsPrimaryKey and
' IsForeignKey derive their answers from the ConstraintType text. Description reads all of the
' properties, so they should be set before it is called.
Option Explicit On
Option Strict On
Imports Sydadex.Sql
Public Class TableConstraint

       Private _Name As String
       Private _Schema As String
       Private _Table As String
       Private _Column As String
       ''' <summary>
       ''' Free text rather than an enum. IsPrimaryKey and IsForeignKey test it through
       ''' EsEquivalente against fixed spellings.
       ''' </summary>
       Private _ConstraintType As String
       Private _IsDeferrable As Boolean
       Private _InitiallyDeferred As Boolean
       ''' <summary>
       ''' Chooses the Description branch: only a value of exactly 1 prints the Column name.
       ''' </summary>
       Private _ColumnCount As Integer

       ''' <summary>
       ''' Shared list of the three constraint type texts that count as keys. It uses the same
       ''' spellings that IsPrimaryKey and IsForeignKey compare against.
       ''' </summary>
       Public Shared ReadOnly KeysConstraintTypes As IEnumerable(Of String) = New String() {"PRIMARY KEY", "FOREIGN KEY", "UNIQUE"}

#Region "Properties"

       Public Property Name() As String
           Get
               Return _Name
           End Get
           Set(ByVal Value As String)
               _Name = Value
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
       Public Property ConstraintType() As String
           Get
               Return _ConstraintType
           End Get
           Set(ByVal Value As String)
               _ConstraintType = Value
           End Set
       End Property
       Public Property IsDeferrable() As Boolean
           Get
               Return _IsDeferrable
           End Get
           Set(ByVal Value As Boolean)
               _IsDeferrable = Value
           End Set
       End Property
       Public Property InitiallyDeferred() As Boolean
           Get
               Return _InitiallyDeferred
           End Get
           Set(ByVal Value As Boolean)
               _InitiallyDeferred = Value
           End Set
       End Property
       Public Property ColumnCount() As Integer
           Get
               Return _ColumnCount
           End Get
           Set(ByVal Value As Integer)
               _ColumnCount = Value
           End Set
       End Property

       Public ReadOnly Property IsPrimaryKey() As Boolean
           Get
               Return ConstraintType.EsEquivalente("PRIMARY KEY")
           End Get
       End Property

       Public ReadOnly Property IsForeignKey() As Boolean
           Get
               Return ConstraintType.EsEquivalente("FOREIGN KEY")
           End Get
       End Property
#End Region

       ''' <summary>
       ''' Builds four blocks separated by blank lines: the name; the table and its column or column
       ''' count; the type; and the two deferral flags. Every label comes from a Language.Literals
       ''' format string that is filled by String.Format.
       ''' </summary>
       Public Function Description() As String
           Dim sb As New Text.StringBuilder

           sb.AppendLine(String.Format(Language.Literals.RestrictionNameColonParameter, Name))

           sb.AppendLine()
           ' Schema and Table each pass through EncorchetaSiToca before they fill the two
           ' placeholders of the table label.
           sb.AppendLine(String.Format(Language.Literals.TableColonParameterDotParameter, Schema.EncorchetaSiToca, Table.EncorchetaSiToca))
           ' For example, a count of 1 prints "Column: X", while 3 prints the count 3. An unset
           ' count of 0 also takes the Else branch and prints 0.
           If ColumnCount = 1 Then
               sb.AppendLine(String.Format(Language.Literals.ColumnColonParameter, Column))
           Else
               sb.AppendLine(String.Format(Language.Literals.ColumnCountColonParameter, ColumnCount))
           End If

           sb.AppendLine()
           sb.AppendLine(String.Format(Language.Literals.RestrictionTypeColonParameter, ConstraintType))

           sb.AppendLine()
           ' Both flags go through SydadexSerialize so they print the same way as the other
           ' serialized booleans.
           sb.AppendLine(String.Format(Language.Literals.IsDeferrableColonParameter, Me.IsDeferrable.SydadexSerialize))
           sb.AppendLine(String.Format(Language.Literals.InitiallyDeferredColonParameter, Me.InitiallyDeferred.SydadexSerialize))

           ' The text ends with a line break because each part is added with AppendLine.
           Return sb.ToString
       End Function

   End Class
