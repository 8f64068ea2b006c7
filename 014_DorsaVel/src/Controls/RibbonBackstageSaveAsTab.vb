Imports ValmeZo

''' <summary>
''' Where a document of each type is saved when the user saves it in a registered server; a
''' program registers its own panel for its documents.
''' </summary>
Public Module SaveAsInRegisteredServer

    Private ReadOnly CustomSaveAs As New Dictionary(Of Type, Func(Of Object, Boolean))

    Public Sub RegisterCustomSaveAsInRegisteredServer(Of T)(saveAs As Func(Of T, Boolean))
        CustomSaveAs(GetType(T)) = Function(document) saveAs(CType(document, T))
    End Sub

    ''' <summary>False when no save in a registered server is registered for the document's type.</summary>
    Public Function SaveInRegisteredServer(document As Object) As Boolean
        Dim saveAs As Func(Of Object, Boolean) = Nothing
        Return document IsNot Nothing AndAlso CustomSaveAs.TryGetValue(document.GetType, saveAs) AndAlso saveAs(document)
    End Function

End Module

Namespace Controls

    ''' <summary>
    ''' Backstage tab that saves Document as a local file or in a registered server. BeforeSave is
    ''' raised first, so the window can put its layouts in the document.
    ''' </summary>
    Public Class RibbonBackstageSaveAsTab
        Inherits DevExpress.Xpf.Ribbon.BackstageTabItem

        Public Shared ReadOnly DocumentProperty As DependencyProperty = DependencyProperty.Register("Document", GetType(ISaveableAs), GetType(RibbonBackstageSaveAsTab))

        Public Property Document As ISaveableAs
            Get
                Return CType(GetValue(DocumentProperty), ISaveableAs)
            End Get
            Set(value As ISaveableAs)
                SetValue(DocumentProperty, value)
            End Set
        End Property

        Public Event BeforeSave As EventHandler

        Public Sub New()
            Content = Common.Language.Literals.SaveAs
            Dim panel As New StackPanel
            panel.Children.Add(New Button With {.Content = GetType(SaveAsMode).GetEnumName(SaveAsMode.Local), .Command = New Comando(Sub() Save(SaveAsMode.Local), Function() Document IsNot Nothing)})
            panel.Children.Add(New Button With {.Content = Common.Language.Literals.Server, .Command = New Comando(Sub() Save(SaveAsMode.RegisteredServer), Function() Document IsNot Nothing)})
            ControlPane = panel
        End Sub

        Public Function Save(mode As SaveAsMode) As Boolean
            RaiseEvent BeforeSave(Me, EventArgs.Empty)
            If mode = SaveAsMode.RegisteredServer Then Return SaveInRegisteredServer(Document)
            Dim file = SaveFileDialog.SelectFile(New SaveFileDialogOptions With {.Extensions = {Document.FileExtension}, .DefaultFileName = Document.DefaultFileName, .CallingWindow = Window.GetWindow(Me)})
            Return file IsNot Nothing AndAlso Document.SaveAs(New FileLocation(file))
        End Function
    End Class

End Namespace
