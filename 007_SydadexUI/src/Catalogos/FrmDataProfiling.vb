' Profiles one table field by counting how many rows hold each of its values, then shows the
' counts in a chart and a grid. Cargar builds and runs the query through the table's catalogue and
' stores the result on the field itself in DataProfiling. Both controls bind to that stored
' result. Aceptar and Cancelar satisfy the form interface without doing any work.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos
Imports Sydadex.UI.Comun

Namespace Catalogos
<attBingoForm(TiposBase.DataProfiling, "Data profiling", "Desde este formulario puede ver los valores que tiene este campo de la tabla.")> _
Friend Class FrmDataProfiling
    Implements IBingoForm

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Methods de IBingoForm "
    Public Overloads Sub Cargar(ByVal Campo As Campo)
        ' Agregamos los campos generales
        Dim strQuery As String = "select " & Campo.NombreCompleto & ",count(*) NUM_REGISTROS"
        strQuery &= vbCrLf & "from " & Campo.Tabla.ClausulaFrom
        strQuery &= vbCrLf & "group by " & Campo.NombreCompleto
        strQuery &= vbCrLf & "order by count(*) desc"

        ' The field is cleared before the query runs, so if the query fails, DataProfiling stays
        ' Nothing rather than holding an earlier result.
        Campo.DataProfiling = Nothing
        Try
            Campo.DataProfiling = Campo.Tabla.Catalogo.ExecuteQuery(strQuery)
            Chart1.Legends(0).Enabled = False
            ' The X axis binds to the column named by Campo.Nombre and the Y axis to the
            ' NUM_REGISTROS alias given in the query.
            Chart1.Series("Serie").XValueMember = Campo.Nombre
            Chart1.Series("Serie").YValueMembers = "NUM_REGISTROS"
            Chart1.DataSource = Campo.DataProfiling
            Chart1.DataBind()
        Catch ex As Exception
            Box.MensajeCritico(ex.Message)
        End Try

        ' This runs outside the Try, so after a failed query the grid is still bound, to Nothing,
        ' and the tab is still shown.
        dgProfiling.DataSource = Campo.DataProfiling
        TabDP.Visible = True
    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub
#End Region

End Class
End Namespace
