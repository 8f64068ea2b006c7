' Edits one scheduled job (a Planificacion) inside a hosting form that calls Aceptar or Cancelar
' through IBingoForm. The Load handler copies the object's fields into the controls, and Aceptar
' validates the input and writes it back before calling Guardar. Several properties (Frecuencia,
' GuardadoEnRepo, Hora, DiasSemanal, DiasMensual) translate between the object's values and the
' controls. The radio-button handlers reassign those properties to themselves so the visible tab
' and the enabled path box follow the user's choice.
Imports Sydadex.BI

Namespace Repositorio
<Sydadex.UI.Comun.attBingoForm(Sydadex.BI.Core.TiposBase.Planificacion, "Programación", "Defina la fecuencia y las demás caracte´risticas de esta programación", System.Windows.Forms.FormBorderStyle.Sizable)> _
Friend Class FrmPlanificacion
    Inherits UserControl
    Implements Comun.IBingoForm

    ''' <summary>
    ''' Wraps TabsTipoFrecuencias so that only the tab for the chosen frequency is shown, through
    ''' TabCargado.
    ''' </summary>
    Dim TabsFrecuencia As Controles.TabsInvisibles

    ''' <summary>
    ''' The object being edited; it is written only in Aceptar, after every check has passed.
    ''' </summary>
    Private Planificacion As BI.Repositorio.Planificacion

    Sub New(ByVal miProgramacion As BI.Repositorio.Planificacion)


        ' Stored before InitializeComponent runs, so the object is already in place by the time
        ' Load reads it.
        Me.Planificacion = miProgramacion

        Me.InitializeComponent()


        ' Created after InitializeComponent because TabsTipoFrecuencias has to exist before it can
        ' be wrapped.
        TabsFrecuencia = New Controles.TabsInvisibles(TabsTipoFrecuencias)

        ' Fills the lists here so that Load's DiasMensual and DiasSemanal setters find 31 and 7
        ' items to check; index 0 is day 1 and Lunes respectively.
        For i As Integer = 1 To 31
            CheckedListMensual.Items.Add(i)
        Next

        With CheckedListSemanal.Items
            .Add("Lunes")
            .Add("Martes")
            .Add("Miércoles")
            .Add("Jueves")
            .Add("Viernes")
            .Add("Sábado")
            .Add("Domingo")
        End With

    End Sub


    Private Sub frmProgramacion_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Me.txtNombre.Text = Me.Planificacion.Nombre
        Me.txtDe.Text = Me.Planificacion.EmailDe
        Me.txtPara.Text = Me.Planificacion.EmailA
        Me.txtContenido.Text = Me.Planificacion.EmailContenido
        Me.txtAsunto.Text = Me.Planificacion.EmailAsunto
        Me.chkAdjuntar.Checked = Me.Planificacion.AdjuntarDocumento
        ' Setting Frecuencia also checks the matching radio button and shows its tab.
        Me.Frecuencia = Me.Planificacion.Frecuencia
        Me.NumericUpDown1.Value = Me.Planificacion.NumDiasDiario
        Me.DiasSemanal = Me.Planificacion.DiasSemana.ToArray
        Me.DiasMensual = Me.Planificacion.DiasMes.ToArray
        Me.Hora = Me.Planificacion.Hora
        ' Both date pickers start from the same stored date, and Aceptar keeps only the one that
        ' matches the frequency.
        Me.cboFecha.Value = Me.Planificacion.FechaUnaVez
        Me.cboFechaDiario.Value = Me.Planificacion.FechaUnaVez
        Me.GuardadoEnRepo = Me.Planificacion.GuardadoEnRepo

        Me.txtPath.Text = Me.Planificacion.RutaDocumento
        Me.chkEnviarMail.Checked = Me.Planificacion.EnviarEmail
        Me.chkActivo.Checked = Me.Planificacion.Activa
    End Sub


    ''' <summary>
    ''' Guarda los datos de la planificación
    ''' </summary>
    Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
        ' The checks run in order, and the first failure returns False after a message, leaving
        ' Planificacion unchanged.
        If txtNombre.Text.Trim = "" Then
            Comun.Box.MensajeExclamativo("Debe establecer un nombre para esta programación.")
            Return False
        End If

        If Me.Planificacion.Planificaciones.YaExiste(txtNombre.Text, Me.Planificacion) Then
            Comun.Box.MensajeExclamativo("Ya existe una planificación con este mismo nombre. Renombre esta planificación.")
            Return False
        End If

        ' NumDiasSemana and NumDiasMes return True when at least one box is ticked, so a False
        ' here means the list is empty.
        If Me.Frecuencia = BI.Repositorio.TiposFrecuencia.Semanal And Me.NumDiasSemana = False Then
            Comun.Box.MensajeExclamativo("Para crear una planificación semanal, debe seleccionar algún día de la semana.")
            Return False
        End If

        If Frecuencia = BI.Repositorio.TiposFrecuencia.Mensual And Me.NumDiasMes = False Then
            Comun.Box.MensajeExclamativo("Para crear una planificación mensual, debe seleccionar algún día del mes.")
            Return False
        End If

        If Me.Frecuencia = BI.Repositorio.TiposFrecuencia.SoloUnaVez Then
            ' The comparison includes the time part, so any moment today (for example today at
            ' 08:00, which is not earlier than today's midnight) passes and only earlier days are
            ' rejected.
            If Me.cboFecha.Value < Date.Today Then
                Comun.Box.MensajeExclamativo("No puede crear una planificación a una fecha anterior a hoy.")
                Return False
            End If
        End If

        Me.Planificacion.EmailDe = txtDe.Text
        Me.Planificacion.EmailA = txtPara.Text
        Me.Planificacion.EmailContenido = txtContenido.Text
        Me.Planificacion.EmailAsunto = txtAsunto.Text
        Me.Planificacion.AdjuntarDocumento = chkAdjuntar.Checked
        Me.Planificacion.Frecuencia = Me.Frecuencia
        ' A daily schedule takes its date from cboFechaDiario, and every other frequency takes it
        ' from cboFecha.
        If Me.Frecuencia = BI.Repositorio.TiposFrecuencia.Diario Then
            Me.Planificacion.FechaUnaVez = cboFechaDiario.Value
        Else
            Me.Planificacion.FechaUnaVez = cboFecha.Value
        End If
        Me.Planificacion.NumDiasDiario = Me.NumericUpDown1.Value
        Me.Planificacion.DiasSemana = Me.DiasSemanal
        Me.Planificacion.DiasMes = Me.DiasMensual
        Me.Planificacion.Hora = Me.Hora
        Me.Planificacion.GuardadoEnRepo = Me.GuardadoEnRepo

        Me.Planificacion.RutaDocumento = txtPath.Text
        Me.Planificacion.Nombre = txtNombre.Text
        Me.Planificacion.EnviarEmail = Me.chkEnviarMail.Checked
        Me.Planificacion.Activa = Me.chkActivo.Checked

        ' Guardar is called only after every field has been assigned, so it persists the complete
        ' set of edits.
        Me.Planificacion.Guardar()


        Return True

    End Function

    ''' <summary>
    ''' Nothing to undo here, since the edited object is only modified inside Aceptar.
    ''' </summary>
    Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar

    End Sub

    Private Function NumDiasSemana() As Boolean
        Dim cont As Integer = 0
        ' Counts the ticked days among indices 0 to 6; any count above zero gives True.
        For d As Integer = 0 To 6
            If Me.DiasSemanal(d) Then
                cont += 1
            End If
        Next
        Return cont <> 0
    End Function

    Private Function NumDiasMes() As Boolean
        Dim cont As Integer = 0
        ' Same count over the 31 month days, indices 0 to 30.
        For d As Integer = 0 To 30
            If Me.DiasMensual(d) Then
                cont += 1
            End If
        Next
        Return cont <> 0
    End Function

    Private Property DiasSemanal() As Boolean()
        Get
            ' Builds a seven-element array from the list's check states, with index 0 for Lunes
            ' and index 6 for Domingo.
            Dim dias(6) As Boolean
            For d As Integer = 0 To 6
                dias(d) = Me.CheckedListSemanal.GetItemCheckState(d) = CheckState.Checked
            Next
            Return dias
        End Get
        Set(value As Boolean())
            ' Expects an array of at least seven entries, one per weekday in list order.
            For d As Integer = 0 To 6
                Me.CheckedListSemanal.SetItemChecked(d, value(d))
            Next
        End Set
    End Property

    Private Property DiasMensual() As Boolean()
        Get
            ' Returns 31 flags where index d stands for day d+1 of the month.
            Dim dias(30) As Boolean
            For d As Integer = 0 To 30
                dias(d) = Me.CheckedListMensual.GetItemCheckState(d) = CheckState.Checked
            Next
            Return dias
        End Get
        Set(value As Boolean())
            ' Expects at least 31 entries, since every month-day item is set.
            For d As Integer = 0 To 30
                Me.CheckedListMensual.SetItemChecked(d, value(d))
            Next
        End Set
    End Property


    Public Property Frecuencia() As BI.Repositorio.TiposFrecuencia
        Get
            ' The radio buttons are checked in this order, and when none of the first three is
            ' checked the result falls back to SoloUnaVez.
            If RadioDiario.Checked Then
                Return BI.Repositorio.TiposFrecuencia.Diario
            ElseIf RadioMensual.Checked Then
                Return BI.Repositorio.TiposFrecuencia.Mensual
            ElseIf RadioSemanal.Checked Then
                Return BI.Repositorio.TiposFrecuencia.Semanal
            Else
                Return BI.Repositorio.TiposFrecuencia.SoloUnaVez
            End If
        End Get

        Set(ByVal value As BI.Repositorio.TiposFrecuencia)


            ' Each branch checks the radio button and switches the visible tab. A value outside
            ' the four listed leaves both unchanged.
            If value = BI.Repositorio.TiposFrecuencia.Diario Then
                Me.RadioDiario.Checked = True
                Me.TabsFrecuencia.TabCargado = TabDiario


            ElseIf value = BI.Repositorio.TiposFrecuencia.Semanal Then
                Me.RadioSemanal.Checked = True
                Me.TabsFrecuencia.TabCargado = TabSemanal

            ElseIf value = BI.Repositorio.TiposFrecuencia.Mensual Then
                Me.RadioMensual.Checked = True
                Me.TabsFrecuencia.TabCargado = TabMensual

            ElseIf value = BI.Repositorio.TiposFrecuencia.SoloUnaVez Then
                Me.RadioSoloUnaVez.Checked = True
                Me.TabsFrecuencia.TabCargado = TabUnaVez

            End If


        End Set
    End Property

    Private Sub RadioSoloUnaVez_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioSoloUnaVez.CheckedChanged
        ' Reassigning the current value makes the setter show the tab for whichever radio button
        ' is now checked. The uncheck event of the other button reads the same state, so it shows
        ' the same tab.
        Me.Frecuencia = Me.Frecuencia
    End Sub

    Private Sub RadioDiario_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioDiario.CheckedChanged
        Me.Frecuencia = Me.Frecuencia
    End Sub

    Private Sub RadioSemanal_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioSemanal.CheckedChanged
        Me.Frecuencia = Me.Frecuencia
    End Sub

    Private Sub RadioMensual_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioMensual.CheckedChanged
        Me.Frecuencia = Me.Frecuencia
    End Sub

    Public Property Hora() As System.DateTime
        Get
            Dim FechaEvaluada As DateTime
            ' DateTime.TryParse on a time-only text such as "14:05" gives today's date at 14:05,
            ' so only the time part carries meaning.
            If System.DateTime.TryParse(Me.txtHora.Text, FechaEvaluada) Then
                Return FechaEvaluada
            Else
                ' Text that cannot be parsed falls back to 09:00 on 1 January 1900.
                Return New DateTime(1900, 1, 1, 9, 0, 0)
            End If
        End Get
        Set(ByVal Value As System.DateTime)
            ' Keeps only hours and minutes with two digits each, so 14:05:30 is shown as "14:05".
            Me.txtHora.Text = Value.Hour.ToString("00") & ":" & Value.Minute.ToString("00")
        End Set
    End Property

    Public Property GuardadoEnRepo() As Boolean
        Get
            Return Me.RadioRepo.Checked
        End Get
        Set(ByVal value As Boolean)
            ' Checking one of the two radio buttons clears the other, so the pair always reflects
            ' the value.
            If value Then
                Me.RadioRepo.Checked = True
            Else
                Me.RadioRed.Checked = True
            End If
            ' The path box can be edited only when the document is stored outside the repository.
            Me.txtPath.Enabled = Not value
        End Set
    End Property

    ''' <summary>
    ''' Selecciona un archivo que no estará en el repositorio
    ''' </summary>
    Private Sub btnPath_Click(sender As System.Object, e As System.EventArgs) Handles btnPath.Click
        ' Both browse buttons share this dialog, and they differ only in the storage mode they set
        ' afterwards.
        Me.OpenFileDialog1.DefaultExt = "xls"
        If Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtPath.Text = Me.OpenFileDialog1.FileName
            Me.GuardadoEnRepo = False

            ' An empty name is filled with the file name including its extension, for example
            ' "ventas.xls".
            If Me.txtNombre.Text = "" Then
                Dim f As New System.IO.FileInfo(Me.OpenFileDialog1.FileName)
                Me.txtNombre.Text = f.Name
            End If

        End If
    End Sub

    ''' <summary>
    ''' Selecciona un archivo que estará en el repositorio
    ''' </summary>
    Private Sub btnSeleccionarArchivo_Click(sender As System.Object, e As System.EventArgs) Handles btnSeleccionarArchivo.Click
        Me.OpenFileDialog1.DefaultExt = "xls"
        If Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtPath.Text = Me.OpenFileDialog1.FileName
            ' Marks the chosen file as stored in the repository, which also disables the path box.
            Me.GuardadoEnRepo = True
            If Me.txtNombre.Text = "" Then
                Dim f As New System.IO.FileInfo(Me.OpenFileDialog1.FileName)
                Me.txtNombre.Text = f.Name
            End If

        End If
    End Sub

    Private Sub RadioRepo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioRepo.CheckedChanged
        ' Reassigning the current value runs the setter, which refreshes whether the path box is
        ' enabled.
        Me.GuardadoEnRepo = Me.GuardadoEnRepo
    End Sub

    Private Sub RadioRed_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioRed.CheckedChanged
        Me.GuardadoEnRepo = Me.GuardadoEnRepo
    End Sub

    Private Sub txtHora_MaskInputRejected(sender As Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles txtHora.MaskInputRejected

    End Sub

    Private Sub txtHora_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtHora.Validating
        Dim fechaCampo As String = txtHora.Text
        Dim fechaValida As Date = Nothing
        ' Cancelling the event keeps the focus in the hour field until its text parses as a date
        ' or time.
        If Date.TryParse(fechaCampo, fechaValida) = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub chkEnviarMail_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkEnviarMail.CheckedChanged
        ' The email fields can be edited only while sending email is ticked.
        Me.txtPara.Enabled = chkEnviarMail.Checked
        Me.txtDe.Enabled = chkEnviarMail.Checked
        Me.txtAsunto.Enabled = chkEnviarMail.Checked
        Me.txtContenido.Enabled = chkEnviarMail.Checked
        Me.chkAdjuntar.Enabled = chkEnviarMail.Checked
    End Sub
End Class
End Namespace
