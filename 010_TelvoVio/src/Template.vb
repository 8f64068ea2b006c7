' Describes a site template kept in a directory. Name and DefaultLayout are stored in a
' sydadex.template file inside that directory, and LayoutFileDe picks the layout file a webpage
' renders through.
Imports System.IO
Imports ValmeZo
Imports Sydadex.Sql

Public Class Template
    Inherits FileContainer
    Implements ITemplate

    Public Property DefaultLayout As String Implements ITemplate.DefaultLayout
    Public Property Name As String Implements ITemplate.Name

    ''' <summary>
    ''' An existing, non-empty mark file is read into this instance. A missing or zero-length one is
    ''' written from the current property values, so constructing a template can write to disk.
    ''' </summary>
    Sub New(dir As DirectoryInfo)
        MyBase.New(dir)


        If Me.SydadexTemplateMarkFile.Exists AndAlso Me.SydadexTemplateMarkFile.Length <> 0 Then
            Me.SydadexTemplateMarkFile.SydadexDeserializeInto(Me)
        Else
            Me.Save()
        End If

    End Sub
    Public Sub Save()

        Me.SydadexTemplateMarkFile.CreateOrUpdate(Sydadex.Sql.ExtensionesDeObject.SydadexSerialize(Me))
    End Sub

    Public Function SydadexTemplateMarkFile() As FileInfo
        Return Me.Directory.Combine("sydadex.template")

    End Function

    Friend Function DefaultLayoutFile() As FileInfo
        If Me.DefaultLayout IsNot Nothing Then

            Return Me.Directory.Combine(Me.DefaultLayout)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Liquid files act as their own layout. Otherwise the page's Layout wins, then its section's
    ''' DefaultLayout, then the template's. Each is resolved relative to the template directory.
    ''' </summary>
    Friend Function LayoutFileDe(doc As Webpage) As FileInfo
        Dim file = doc.FileInfo
        Select Case file.FileExtension
            Case FileExtensions.LiquidFile
                Return file
            Case Else
                If doc.Layout Is Nothing Then


                    Dim layout = If(doc.Section?.DefaultLayout, Me.DefaultLayout)

                    If layout Is Nothing Then Throw New SydadexException("La plantilla no tiene una plantilla predeterminada.")

                    Return Me.Directory.Combine(layout)
                Else
                    Return Me.Directory.Combine(doc.Layout)
                End If
        End Select


    End Function

End Class
