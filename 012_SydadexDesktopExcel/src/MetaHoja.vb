Imports Microsoft.Office.Core
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.Repositorio

''' <summary>
''' The state of one workbook linked to a BI repository. The dsBingoExcel data lives in the workbook's
''' custom XML part of that name: the queries placed in its cells (names BIEC_ID&lt;n&gt;) and, in
''' BIE_CONFIG, where the solution lives (a local file or a server) and the default catalog.
''' </summary>
Public Class MetaHoja
    Public ReadOnly BingoManager As QuanoRexManager
    Public ReadOnly Libro As Microsoft.Office.Interop.Excel.Workbook
    Friend ReadOnly Dataset As New dsBingoExcel
    Public Property Repo As Repo
    Public ReadOnly ConsultasEjecutadas As New List(Of TareaQuery)
    Public ReadOnly AccionesEjecutadas As New List(Of TareaAccion)
    Private _ConsultasExcel As List(Of ConsultaExcel)

    Public Sub New(ByVal Manager As QuanoRexManager, ByVal Wb As Microsoft.Office.Interop.Excel.Workbook)
        BingoManager = Manager
        Libro = Wb
        If Parte() IsNot Nothing Then Dataset.ReadXml(New IO.StringReader(Parte.XML), XmlReadMode.IgnoreSchema)
    End Sub

    Private Function Parte() As CustomXMLPart
        Return Libro.CustomXMLParts.Cast(Of CustomXMLPart).FirstOrDefault(Function(p) p.DocumentElement.BaseName = Dataset.DataSetName)
    End Function

    ''' <summary>
    ''' Writes the connection of the Repo, if any, to BIE_CONFIG and replaces the workbook's part with
    ''' the dataset.
    ''' </summary>
    Public Sub GuardarCambios()
        If Repo IsNot Nothing Then Ubicacion(Repo.EsLocal, Repo.UbicacionSolucion)
        If Parte() IsNot Nothing Then Parte.Delete()
        Libro.CustomXMLParts.Add(Dataset.GetXml())
    End Sub

    Private Function Config() As dsBingoExcel.BIE_CONFIGRow
        Return Dataset.BIE_CONFIG.FirstOrDefault
    End Function

    Private Sub Ubicacion(ByVal EsLocal As Boolean, ByVal Solucion As String)
        Dim Fila = Config()
        If Fila Is Nothing Then
            Fila = Dataset.BIE_CONFIG.NewBIE_CONFIGRow
            Fila.ES_LOCAL = EsLocal
            Dataset.BIE_CONFIG.AddBIE_CONFIGRow(Fila)
        End If
        Fila.ES_LOCAL = EsLocal
        Fila.SOLUCION = Solucion
    End Sub

    Public Property SolucionLocal As IO.FileInfo
        Get
            If Config() Is Nothing OrElse Not Config.ES_LOCAL OrElse Config.IsSOLUCIONNull Then Return Nothing
            Return New IO.FileInfo(Config.SOLUCION)
        End Get
        Set(ByVal value As IO.FileInfo)
            Ubicacion(True, value?.FullName)
        End Set
    End Property

    Public Property SolucionServidor As Uri
        Get
            If Config() Is Nothing OrElse Config.ES_LOCAL OrElse Config.IsSOLUCIONNull Then Return Nothing
            Return New Uri(Config.SOLUCION)
        End Get
        Set(ByVal value As Uri)
            Ubicacion(False, value?.AbsoluteUri)
        End Set
    End Property

    Public Property CatalogoPredeterminado As Catalogo
        Get
            If Repo Is Nothing OrElse Config() Is Nothing OrElse Config.IsID_CATALOGONull Then Return Nothing
            Return Repo.Catalogos.BuscaCatalogo(Config.ID_CATALOGO)
        End Get
        Set(ByVal value As Catalogo)
            If Config() Is Nothing Then Ubicacion(Repo.EsLocal, Repo.UbicacionSolucion)
            Config.ID_CATALOGO = value.Id
        End Set
    End Property

    ''' <summary>
    ''' The queries of the workbook, read once from its names; a query whose cells were deleted drops
    ''' out.
    ''' </summary>
    Public Function ConsultasExcel() As List(Of ConsultaExcel)
        If _ConsultasExcel Is Nothing Then
            _ConsultasExcel = (From n As Microsoft.Office.Interop.Excel.Name In Libro.Names
                               Where n.Name.StartsWith("BIEC_ID") AndAlso Not n.RefersTo Like "*REF!*"
                               Select New ConsultaExcel(Me, n)).ToList
        End If
        Return _ConsultasExcel.Where(Function(c) c.Rango IsNot Nothing).ToList
    End Function

    Public Function NuevaConsultaExcel(ByVal Q As Consulta, ByVal Celda As Microsoft.Office.Interop.Excel.Range) As ConsultaExcel
        ' Read before the query adds its name, which would list it a second time.
        ConsultasExcel()
        Dim ce As New ConsultaExcel(Me, Q, Celda)
        _ConsultasExcel.Add(ce)
        Return ce
    End Function
End Class
