' Reloads a dashboard's catalog when needed and, if it was reloaded, tells the user with a message
' that depends on whether the catalog is remote or local.
Imports ObviDex
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

Friend Module ExtensionesDeDashboard

#Region "Methods"

    Public Sub CheckCatalogModifications(dashboard As Dashboard)

        ' The user sees a message only when this call returns True.
        If dashboard.RecargarCatalogoSiDebe() Then

            If dashboard.EsCatalogoRemoto Then
                ' Only the remote-catalog message passes through Decode before display.
                UserInteraction.Box(
                    ExtensionesDeString.Decode(
                        Literals.TheCatalogOfThisDocumentHasBeenUpdatedThisUsuallyOccursWhenChangesOrImprovementsPublishedOnServer
                    )
                )
            Else
                UserInteraction.Box(
                    Literals.TheCatalogHasBeenModifiedByAnotherProgramAndHasBeenUpdatedSuccessfully
                )
            End If

        End If

    End Sub

#End Region

End Module
