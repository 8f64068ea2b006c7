Imports ValmeZo
Imports DorsaVel.Paneles
Imports DorsaVel.Reports
Imports Microsoft.Office.Core

''' <summary>
''' The add-in's ribbon: a button for each of its jobs, on Excel's active cell, the table under it and
''' the active workbook.
''' </summary>
Public Class Ribbon
    Implements IRibbonExtensibility

    Public Function GetCustomUI(ribbonID As String) As String Implements IRibbonExtensibility.GetCustomUI
        Return <customUI xmlns="http://schemas.microsoft.com/office/2009/07/customui">
                   <ribbon>
                       <tabs>
                           <tab id="TabQuanoRex" label="QuanoRex">
                               <group id="GroupQueries" label="Queries">
                                   <button id="NewQuery" label="New query" onAction="NewQuery_Click"/>
                                   <button id="EditQuery" label="Edit query" onAction="EditQuery_Click"/>
                                   <button id="UpdateAll" label="Update all" onAction="UpdateAll_Click"/>
                               </group>
                           </tab>
                       </tabs>
                   </ribbon>
               </customUI>.ToString()
    End Function

    ''' <summary>
    ''' A query on the catalog that new queries start from (the last edited, else the workbook's
    ''' default, else one the user picks), designed in the query editor and inserted at the active cell.
    ''' </summary>
    Public Sub NewQuery_Click(control As IRibbonControl)
        Dim cl = If(QuanoRexController.LastCatalog, QuanoRexController.GetOrAddCatalogWithLocation(If(ThisAddIn.Excel.ActiveWorkbook.DefaultCatalogLocation, PanelSeleccionCatalogo.Show())))
        If cl Is Nothing Then Return
        Dim propiedades As New PanelQueryProperties(New Query(cl.Catalog), cl.Catalog, cl.Location, cl.CatalogGuid)
        If VentanaBase.MostrarVentana(propiedades) Then
            QuanoRexController.UpdateLastReport(propiedades)
            CType(ThisAddIn.Excel.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet).SetNewQuery(propiedades.Query, QuanoRexController.LastCatalog)
        End If
    End Sub

    Public Sub EditQuery_Click(control As IRibbonControl)
        ThisAddIn.Excel.ActiveCell.ListObject.EditQuery()
    End Sub

    Public Sub UpdateAll_Click(control As IRibbonControl)
        UpdateAll(ThisAddIn.Excel.ActiveWorkbook, New EngineContext())
    End Sub
End Class
