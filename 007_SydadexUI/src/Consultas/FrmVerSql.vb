' Shows the SQL statements and log produced for a query task, with one list entry per step. The
' constructor first adds an entry that joins all the prepared query's statements, then one entry
' per step with its step info where known. It then numbers the entries and selects the first,
' which makes the selection handler fill the query box with that entry's SQL and log. The result,
' actions and log tabs are removed when they would have nothing to show.
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.Sql
Imports Sydadex.UI.Comun

Namespace Consultas

<attBingoForm(TiposBase.MotorBi, "SQL", "Desde esta ventana puedes ver la/s consulta/s generada para obtener los datos solicitados.", FormBorderStyle.Sizable, MsgBoxStyle.OkOnly)> _
Friend Class FrmVerSql
    Implements IBingoForm

    ''' <summary>
    ''' List entry holding one step's SQL and log. The record count is kept as text in LongText.
    ''' </summary>
    Friend Class PasoListItem
        Inherits ComponentFactory.Krypton.Toolkit.KryptonListItem

        Public Property SQL As String
        Public Property Log As Sydadex.Framework.Reflection.Log

        Public Sub New(ByVal cp As Sydadex.BI.Consultas.ConsultaPreparada)
            MyBase.New()
            Me.ShortText = "Sydadex SQL"
            Me.LongText = ""
            Dim b As New System.Text.StringBuilder
            ' Statements are separated by three line breaks, so two blank lines stand between each
            ' pair.
            b.AppendLine(String.Join(vbCrLf + vbCrLf + vbCrLf, cp.SentenciasBiSql))
            b.AppendLine()
            Me.SQL = b.ToString
            Me.Log = cp.Log
            Me.Image = cp.ImageStatus
        End Sub

        ''' <summary>
        ''' Without info, the label falls back to the statement name, or to "En memoria" when the
        ''' name is empty. NumReg, Image and Log are then left unset.
        ''' </summary>
        Public Sub New(ByVal sentencia As Sydadex.Sql.ISql, ByVal info As Sydadex.BI.Consultas.InfoPaso)
            Me.LongText = ""
            Me.SQL = sentencia.SQL
            If info IsNot Nothing Then
                Me.ShortText = info.Nombre
                Me.NumReg = info.NumFilas
                Me.Image = info.ImageStatus
                Me.Log = info.Log
            Else
                If String.IsNullOrEmpty(sentencia.Nombre) Then
                    Me.ShortText = "En memoria"
                Else
                    Me.ShortText = String.Format("SQL ({0})", sentencia.Nombre)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Goes through LongText: a negative value clears the text, and an empty or non-numeric
        ''' text reads back as Integer.MinValue. For example, setting -1 reads back as
        ''' Integer.MinValue.
        ''' </summary>
        Public Property NumReg As Integer
            Get
                If IsNumeric(Me.LongText) Then
                    Return CInt(Me.LongText)
                Else
                    Return Integer.MinValue
                End If
            End Get
            Set(ByVal value As Integer)
                If value >= 0 Then
                    Me.LongText = value.ToString
                Else
                    Me.LongText = ""
                End If
            End Set
        End Property
    End Class

    Public Sub New(ByVal t As Sydadex.BI.Consultas.TareaQuery)
        MyClass.New(t, Nothing)
    End Sub

    Public Sub New(ByVal t As Sydadex.BI.Consultas.TareaQuery, ByVal accionesEjecutadas As IEnumerable(Of Sydadex.BI.Consultas.TareaAccion))
        If t Is Nothing Then
            Throw New ArgumentNullException("t")
        End If

        ' Llamada necesaria para el Diseñador de Windows Forms.
        Me.InitializeComponent()

        Dim l As New List(Of PasoListItem)
        l.Add(New PasoListItem(t.ConsultaPreparada))
        For Each p As ISql In t.ConsultaPreparada.Pasos
            Dim info As Sydadex.BI.Consultas.InfoPaso = Nothing
            ' Steps with no entry in DicInfoPasos get Nothing, which triggers the fallback label.
            If t.ConsultaPreparada.DicInfoPasos.ContainsKey(p) Then
                info = t.ConsultaPreparada.DicInfoPasos(p)
            End If
            l.Add(New PasoListItem(p, info))
        Next
        ' The number comes from IndexOf, so the combined entry becomes "Paso 1" and the first real
        ' step becomes "Paso 2".
        l.ForEach(Sub(p) p.ShortText = String.Format("Paso {0}: {1}", l.IndexOf(p) + 1, p.ShortText))
        ' Items must exist before SelectedIndex is set to 0 below. That assignment raises the
        ' selection handler, so the combined SQL shows first.
        Me.listPasos.Items.AddRange(l.ToArray)
        ' Añadir cualquier inicialización después de llamada a InitializeComponent().
        Me.listPasos.SelectedIndex = 0
        Me.txtNombre.Text = t.Nombre

        Me.txtLog.Text = t.ConsultaPreparada.Log.TextoLog

        Dim dt As System.Data.DataTable = t.DataTable
        ' Both a missing table and a table with no columns drop the results tab.
        If dt Is Nothing OrElse dt.Columns.Count = 0 Then
            Me.TabControl1.Pages.Remove(Me.TabResultado)
        Else
            Me.dgResultado.DataSource = dt
        End If

        If accionesEjecutadas IsNot Nothing AndAlso accionesEjecutadas.Count <> 0 Then
            Dim tsAcciones As New ucTareasAccion(accionesEjecutadas)
            tsAcciones.Dock = DockStyle.Fill
            Me.TabPageAcciones.Controls.Add(tsAcciones)
        Else
            Me.TabControl1.Pages.Remove(Me.TabPageAcciones)
        End If

        ' The log tab stays only when the log reports a serious exception, or when Ctrl is held
        ' while the form is built.
        If Not t.ConsultaPreparada.Log.ExcepcionGrave And Not My.Computer.Keyboard.CtrlKeyDown Then
            Me.TabControl1.Pages.Remove(Me.TabLog)
        End If
    End Sub

    ''' <summary>
    ''' Shows the SQL, then two blank lines, then the log text when the entry has a log.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listPasos.SelectedIndexChanged
        If Me.listPasos.SelectedItem IsNot Nothing Then
            Dim pli As PasoListItem = CType(Me.listPasos.SelectedItem, PasoListItem)
            Dim b As New System.Text.StringBuilder
            b.AppendLine(pli.SQL)
            b.AppendLine()
            b.AppendLine()
            If pli.Log IsNot Nothing Then
                b.AppendLine(pli.Log.TextoLog)
            End If
            Me.SynQuery.Text = b.ToString
        End If
    End Sub

    ''' <summary>
    ''' Always accepts. Cancelar below does nothing.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar
    End Sub

End Class

End Namespace
