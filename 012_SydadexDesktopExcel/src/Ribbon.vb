Imports Microsoft.Office.Core

''' <summary>
''' The add-in's ribbon: a button for each command of the QuanoRexManager (the button's id is the
''' method's name), enabled as the manager's state says, and asked again whenever the manager raises
''' WorkbookActivate (a workbook activated or closed, a connection made or closed, a catalog chosen).
''' </summary>
Public Class Ribbon
    Implements IRibbonExtensibility

    ''' <summary>
    ''' Declared WithEvents so that assigning it in the constructor hooks Manager_WorkbookActivate
    ''' to this manager's WorkbookActivate event.
    ''' </summary>
    Private WithEvents Manager As QuanoRexManager
    ''' <summary>
    ''' Set only by Ribbon_Load. Until the host calls that onLoad callback it stays Nothing, and
    ''' Manager_WorkbookActivate does nothing.
    ''' </summary>
    Private RibbonUI As IRibbonUI

    Public Sub New(ByVal Manager As QuanoRexManager)
        Me.Manager = Manager
    End Sub

    ''' <summary>
    ''' RibbonID is ignored, so every caller gets the same XML. Every button sends onAction to
    ''' Boton_Click and getEnabled to Boton_GetEnabled, so a button's id alone selects what it does.
    ''' The onLoad attribute names Ribbon_Load, which VentanaExcel calls by name with itself as the
    ''' IRibbonUI.
    ''' </summary>
    Public Function GetCustomUI(ByVal RibbonID As String) As String Implements IRibbonExtensibility.GetCustomUI
        Return <customUI xmlns="http://schemas.microsoft.com/office/2009/07/customui" onLoad="Ribbon_Load">
                   <ribbon>
                       <tabs>
                           <tab id="TabSydadex" label="Sydadex">
                               <group id="GrupoConexion" label="Conexión">
                                   <button id="Conectar" label="Conectar" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="Desconectar" label="Desconectar" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="PropiedadesConexion" label="Propiedades de la conexión" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                               </group>
                               <group id="GrupoConsultas" label="Consultas">
                                   <button id="NuevaConsulta" label="Nueva consulta" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="ModificarConsulta" label="Modificar consulta" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="ActualizarHoja" label="Actualizar hoja" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="ActualizarLibro" label="Actualizar libro" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="VerHistorialConsultas" label="Historial de consultas" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                               </group>
                               <group id="GrupoAcciones" label="Acciones">
                                   <button id="ResaltarCambios" label="Resaltar cambios" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="DeshacerCambios" label="Deshacer cambios" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="ConfigurarAcciones" label="Configurar acciones" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="EjecutarAcciones" label="Ejecutar acciones" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="VerHistorialAcciones" label="Historial de acciones" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="AdministrarPlanificaciones" label="Planificaciones" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                               </group>
                               <group id="GrupoCatalogo" label="Catálogo">
                                   <button id="AbrirCatalogos" label="Catálogos" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="AbrirDisenyador" label="Diseñador" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="AbrirInformesDinamicos" label="Informes dinámicos" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                                   <button id="AcercaDe" label="Acerca de" onAction="Boton_Click" getEnabled="Boton_GetEnabled"/>
                               </group>
                           </tab>
                       </tabs>
                   </ribbon>
               </customUI>.ToString()
    End Function

    ''' <summary>
    ''' Must stay public with this exact name, because the host calls it late-bound by the name
    ''' written in onLoad. The same holds for Boton_Click and Boton_GetEnabled.
    ''' </summary>
    Public Sub Ribbon_Load(ByVal RibbonUI As IRibbonUI)
        Me.RibbonUI = RibbonUI
    End Sub

    ''' <summary>
    ''' The call is late-bound, so each button id must match a public parameterless method of
    ''' QuanoRexManager. For example, clicking "ActualizarHoja" runs Manager.ActualizarHoja(). An id
    ''' with no such method fails at run time, not at compile time.
    ''' </summary>
    Public Sub Boton_Click(ByVal Control As IRibbonControl)
        CallByName(Manager, Control.Id, CallType.Method)
    End Sub

    ''' <summary>
    ''' Connected means that the active workbook has its Repo: Conectado() is not asked, because it
    ''' connects when it is not.
    ''' </summary>
    Public Function Boton_GetEnabled(ByVal Control As IRibbonControl) As Boolean
        ' Each id appears in only one case. With Repo Nothing, "Conectar" is enabled, while
        ' "Desconectar" and "AbrirCatalogos" are disabled. Once a Repo is set, all three flip.
        Select Case Control.Id
            Case "Conectar"
                Return Manager.Repo Is Nothing
            Case "Desconectar", "AbrirCatalogos"
                Return Manager.Repo IsNot Nothing
            ' Depends on the catalog state alone, not on the connection or the active workbook.
            Case "AbrirDisenyador"
                Return Manager.CatalogoEditable
            ' Always enabled, even with no connection or no active workbook.
            Case "NuevaConsulta", "PropiedadesConexion", "AbrirInformesDinamicos", "AcercaDe"
                Return True
            ' All remaining ids fall here, from "ModificarConsulta" to "VerHistorialAcciones". So
            ' does any button added to the XML without its own case, and they are all enabled or
            ' disabled together.
            Case Else
                Return Manager.WorkbookActivoConBingoExcel
        End Select
    End Function

    ''' <summary>
    ''' Invalidate makes the host ask getEnabled again for every button. Without this, button states
    ''' would keep the values from the last query. If the event fires before Ribbon_Load, it is
    ''' dropped.
    ''' </summary>
    Private Sub Manager_WorkbookActivate(ByVal sender As Object, ByVal e As EventArgs) Handles Manager.WorkbookActivate
        If RibbonUI IsNot Nothing Then RibbonUI.Invalidate()
    End Sub
End Class
