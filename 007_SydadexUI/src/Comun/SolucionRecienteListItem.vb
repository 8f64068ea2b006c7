' A list item for one entry of the recent-solutions list, built from a row of the recent-solutions
' dataset and owned by the welcome form. An entry is either a file on disk (EsArchivo) or a server
' entry, and that flag decides its image, its short and long texts and whether its existence is
' checked on disk. Its context menu sends "Abrir" back to the owning form and "Quitar" removes the
' row from the saved dataset as well as the item from the form's list box.
Imports System.IO
Imports System.Collections.Generic

Namespace Comun

Friend Class SolucionRecienteListItem : Inherits ComponentFactory.Krypton.Toolkit.KryptonListItem

    Friend ContextMenu As New System.Windows.Forms.ContextMenuStrip
    Public Property Nombre() As String
    Public Property EsArchivo() As Boolean

    Private frmSoluciones As FrmBienvenida

    Public Sub New(ByVal frm As FrmBienvenida, _
                   ByVal r As dsSolucionesRecientes.RECIENTESRow)
        MyBase.New()
        Me.Nombre = r.SOLUCION
        Me.EsArchivo = r.ES_ARCHIVO
        Me.frmSoluciones = frm


        If Me.EsArchivo Then
            Me.Image = My.Resources.Document
        Else
            Me.Image = My.Resources.DocServidor32
        End If
        Me.LongText = Ubicacion()
        Me.ShortText = NombreCorto()

        Me.ContextMenu.Items.Add("Abrir", Nothing, AddressOf Me.mnuAbrir)
        Me.ContextMenu.Items.Add("Quitar de la lista", Nothing, AddressOf Me.mnuQuitar)


        Me.ShortText = NombreCorto()
        Me.LongText = Ubicacion()
    End Sub

    ''' <summary>
    ''' Server entries always count as existing; only file entries are checked on disk.
    ''' </summary>
    Public Function ExisteArchivo() As Boolean
        If Not Me.EsArchivo Then
            Return True
        Else
            Return New FileInfo(Me.Nombre).Exists
        End If
    End Function

    ''' <summary>
    ''' A file path such as C:\Sol\Ventas.sdx gives "Ventas"; a server entry shows its name
    ''' unchanged.
    ''' </summary>
    Public Function NombreCorto() As String
        If Not Me.EsArchivo Then
            Return Me.Nombre
        Else
            Dim f As New FileInfo(Me.Nombre)
            Return Path.GetFileNameWithoutExtension(f.FullName)
        End If
    End Function

    ''' <summary>
    ''' Files show their folder; server entries show the fixed label instead of a path.
    ''' </summary>
    Public Function Ubicacion() As String
        If Not Me.EsArchivo Then
            Return "Servidor BI"
        Else
            Dim f As New FileInfo(Me.Nombre)
            Return f.DirectoryName
        End If
    End Function

    Public Sub mnuAbrir(ByVal sender As Object, ByVal e As EventArgs)
        Me.frmSoluciones.Abrir(Me)
    End Sub

    Public Sub mnuQuitar(ByVal sender As Object, ByVal e As EventArgs)
        ' If no saved row matches Nombre, the item is still taken out of the list box.
        Dim r As dsSolucionesRecientes.RECIENTESRow = _
            dsSolucionesRecientes.ObtenerRow(Me.Nombre)
        If r IsNot Nothing Then
            ' The dataset is captured before Delete so the whole set can be saved afterwards.
            Dim dset As DataSet = r.Table.DataSet
            r.Delete()
            dsSolucionesRecientes.Guardar(dset)
        End If
        Me.frmSoluciones.KryptonListBoxSoluciones.Items.Remove(Me)
    End Sub
End Class
End Namespace
