' Describes one table column from a single row of a provider schema table, whose set of columns
' differs between providers. Each value is read by trying one or more candidate column names, and
' falls back to 0, an empty string or "unknown" when none is usable. Questions about primary and
' foreign keys are passed to the owning TablaInfo, which loads and caches those lists itself.
Option Strict On
Imports Sydadex.Sql

Public Class CampoInfo
	Implements IFieldInfo

	Private ReadOnly Row As DataRow
	Private ReadOnly Table As TablaInfo

	Friend Sub New(r As DataRow, table As TablaInfo)
		Me.Row = r
		Me.Table = table
	End Sub

	''' <summary>
	''' Checks whether Name appears in the table's primary key list; when that list could not be
	''' loaded it is empty, so the result is False.
	''' </summary>
	Public Function IsPK() As Boolean
		Dim pk = Me.Table.PrimaryKey
		Return pk.Contains(Me.Name)
	End Function

	Public ReadOnly Property IsFK As Boolean
		Get
			Return Me.Table.ForeignKeys.IsFK(Me.Name)
		End Get
	End Property

	Public ReadOnly Property Name As String Implements IFieldInfo.Name
		Get
			Return CStr(Row("COLUMN_NAME"))
		End Get
	End Property

	Private ReadOnly Property IFieldInfo_DataType As String Implements IFieldInfo.DataType
		Get
			Dim LenghtField = "CHARACTER_MAXIMUM_LENGTH"
			' Adds a length suffix only when the length column exists and has a value: 50 gives
			' "varchar(50)", while -1 or anything above 8000 (9000, say) gives "varchar(MAX)".
			If Row.Table.Columns(LenghtField) IsNot Nothing AndAlso Not Row.IsNull(LenghtField) Then

				Dim tiplimite = CInt(Row(LenghtField))
				If tiplimite = -1 Or tiplimite > 8000 Then
					Return Me.DataType() & "(MAX)"
				Else
					Return Me.DataType() & "(" & tiplimite.ToString & ")"
				End If
			Else
				Return Me.DataType()
			End If
		End Get
	End Property

	''' <summary>
	''' Devuelve un XxX de tipo de datos que siempre devuelve algo
	''' </summary>
	Public Function DataType() As String
		Dim fieldtype As String = "unknown"
		' TYPE_NAME takes priority. DATA_TYPE is used only when it does not read as a numeric
		' string, because a numeric type code is not a name. A missing or numeric DATA_TYPE gives
		' "unknown", and a null one gives an empty string.
		If Row.Table.Columns("TYPE_NAME") IsNot Nothing Then
			Return CStr(Row("TYPE_NAME"))
		End If
		Dim datautype = "DATA_TYPE"
		If Row.Table.Columns(datautype) Is Nothing Then
			Return fieldtype
		End If
		If Row.IsNull(datautype) Then Return String.Empty
		If Not Row(datautype).ToString.IsNumericString Then
			Return Row(datautype).ToString
		Else
			Return fieldtype
		End If
	End Function

	Private ReadOnly Property IFieldInfo_IsNullable As Boolean Implements IFieldInfo.IsNullable
		Get
			' Anything other than exactly "NOT NULL", including the empty result, counts as
			' nullable.
			Return Me.IsNullable() <> "NOT NULL"
		End Get
	End Property

	Public Function IsNullable() As String
		If Row.Table.Columns.Contains("IS_NULLABLE") AndAlso Not Row.IsNull("IS_NULLABLE") Then

			' Some providers report IS_NULLABLE as a Boolean. Others report it as text, where only
			' "NO" means not null.
			If Row.Table.Columns("IS_NULLABLE").DataType Is GetType(Boolean) Then
				Return If(CBool(Row("IS_NULLABLE")), "NULL", "NOT NULL")
			End If

			Return If(Row("IS_NULLABLE").ToString = "NO", "NOT NULL", "NULL")


		ElseIf Not Row.IsNull("NULLABLE") Then
			' With no usable IS_NULLABLE, the NULLABLE column is converted to Boolean instead.
			Return If(CBool(Row("NULLABLE")), "NULL", "NOT NULL")

		Else
			Return String.Empty
		End If
	End Function

	Public Function OrdinalPosition() As Integer
		Return Me.ValorEntero("ORDINAL_POSITION")
	End Function

	Public Function CharLongitud() As Integer
		Return Me.ValorEntero({"COLUMN_SIZE", "CHARACTER_MAXIMUM_LENGTH"})
	End Function

	Public Function NumericPrecision() As Integer
		Return Me.ValorEntero("NUMERIC_PRECISION")
	End Function

	Public Function NumericEscala() As Integer
		Return Me.ValorEntero({"DECIMAL_DIGITS", "NUMERIC_SCALE", "NUMERIC_PRECISION_RADIX"})
	End Function

	Private Function ValorEntero(ByVal nombreCampo As String) As Integer
		If Not Row.Table.Columns.Contains(nombreCampo) Then Return 0 'cuando faltan columnas, retorno 0
		If Row.IsNull(nombreCampo) Then Return 0 'cuando el campo viene vacío, retorno 0
		' The value goes through a string and TryParse, so text that is not an integer becomes 0
		' instead of throwing.
		Dim valor = CType(Row.Item(nombreCampo), String)
		Dim resultado = 0
		If Integer.TryParse(valor, resultado) Then
			Return resultado
		Else
			Return 0
		End If
	End Function

	Private Function ValorEntero(ByVal posiblesCampos As String()) As Integer
		' The first candidate that exists and is not null wins, so order matters. If that value
		' does not parse, the result is 0 and later candidates are not tried. With no candidate at
		' all, FirstOrDefault returns 0.
		Return posiblesCampos.
		 Where(Function(c) Row.Table.Columns.Contains(c)).
		 Where(Function(c) Not Row.IsNull(c)).
		 Select(Function(c) ValorEntero(c)).
		 FirstOrDefault
	End Function

	Public Function Descripcion() As String
		' For example, a key column gives "Id(PK, int, NOT NULL)".
		Dim result As String = Me.Name & "("
		If Me.IsPK Then result &= "PK, "
		result &= Me.DataType() & ", " & Me.IsNullable() & ")"
		Return result
	End Function

End Class
