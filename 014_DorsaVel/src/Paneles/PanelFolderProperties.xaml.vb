' Edits a folder's own engine properties next to those inherited from its parent folder. The
' DirectoryInfo overload starts from the folder's own header, or from a new EngineContext when
' there is none. It saves to the folder only when the window is accepted.
Imports ValmeZo
Imports Sydadex.Sql
Imports System.IO
Imports System.Windows

Namespace Paneles
Partial Public Class PanelFolderProperties
    Inherits PanelBase

    Public ReadOnly Property ParentProperties As IEngineContext
    Public ReadOnly Property OwnProperties As IEngineContext

    Private Sub New(ownProperties As IEngineContext, parentProperties As IEngineContext)
        MyBase.New(ValmeZo.Language.Literals.FolderProperties)
        InitializeComponent()
        _OwnProperties = ownProperties
        _ParentProperties = parentProperties
        StartSize = New Size(700, MinHeight)
        IsHeightSizable = False
        DataContext = New Clon(Me)
        Modificado = True
    End Sub

    Public Overloads Shared Sub Show(folder As DirectoryInfo)
        Dim parentProperties = folder.Parent.EngineContext
        Dim ownProperties = folder.OwnEngineContextHeader.IfIsNull(New EngineContext)
        Dim Vm As New PanelFolderProperties(ownProperties, parentProperties)
        If VentanaBase.MostrarVentana(Vm) Then
            folder.SaveObject(Vm.OwnProperties)
        End If
    End Sub

    Public Overloads Shared Sub Show(engine As EngineContext)
        ' This overload has no parent, so an empty EngineContext fills that slot, and nothing is
        ' saved here.
        VentanaBase.MostrarVentana(New PanelFolderProperties(engine, New EngineContext))
    End Sub

End Class
End Namespace
