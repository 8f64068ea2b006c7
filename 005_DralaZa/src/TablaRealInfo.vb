''' <summary>
''' A table of a database as the connection's schema ("TABLES") gives it.
''' </summary>
Public Class TablaRealInfo

    Public Property NombreCatalogo As String
    Public Property NombreEsquema As String
    Public Property NombreTabla As String
    Public Property TipoTabla As String

    Public Sub New(r As DataRow)
        NombreCatalogo = Valor(r, "TABLE_CATALOG", "TABLE_CAT")
        NombreEsquema = Valor(r, "TABLE_SCHEMA", "TABLE_SCHEM")
        NombreTabla = Valor(r, "TABLE_NAME")
        TipoTabla = Valor(r, "TABLE_TYPE")
    End Sub

    Public ReadOnly Property NombreCompleto As String
        Get
            Return If(String.IsNullOrEmpty(NombreEsquema), NombreTabla, NombreEsquema & "." & NombreTabla)
        End Get
    End Property

    ''' <summary>System tables and the system schemas are left out of the lists.</summary>
    Public ReadOnly Property Omitir As Boolean
        Get
            Return (TipoTabla IsNot Nothing AndAlso TipoTabla.ToUpperInvariant.Contains("SYSTEM")) _
                OrElse {"SYS", "INFORMATION_SCHEMA"}.Contains(If(NombreEsquema, "").ToUpperInvariant)
        End Get
    End Property

    ''' <summary>The first of the columns that the row holds, as text; each provider names them its own way.</summary>
    Friend Shared Function Valor(r As DataRow, ParamArray columnas As String()) As String
        For Each c In columnas
            If r.Table.Columns.Contains(c) AndAlso Not r.IsNull(c) Then Return CStr(r(c))
        Next
        Return Nothing
    End Function

End Class
