Namespace Consultas
Partial Class FrmFormula
    ''' <summary>
    ''' Comprueba la fórmula escrita fuera del texto entre comillas: paréntesis y corchetes equilibrados, y cada
    ''' [nombre] es una columna de la consulta. Muestra el primer fallo y devuelve False.
    ''' </summary>
    Public Function Test() As Boolean
        Dim consulta As BI.Consultas.Consulta = ConsultaPostFiltro()
        ' The query of a query object replaces the post-filter query, and a conditional format's
        ' query takes precedence over both.
        If ObjetoConsulta() IsNot Nothing Then consulta = ObjetoConsulta.Consulta
        If FormatoCondicional() IsNot Nothing Then consulta = FormatoCondicional.Consulta
        ' Each quoted literal becomes '', so brackets or parentheses inside text are not counted.
        ' For example, "'(x' & [3]" becomes "'' & [3]".
        Dim formula As String = System.Text.RegularExpressions.Regex.Replace(consulta.DeshumanizarFormula(txtFormula.Text), "'[^']*'", "''")
        Dim nivel As Integer = 0
        For Each c As Char In formula
            If c = "("c Then nivel += 1
            If c = ")"c Then nivel -= 1
            ' Stopping at the first unmatched ")" keeps ")(" at -1 instead of letting it balance
            ' back to 0.
            If nivel < 0 Then Exit For
        Next
        If nivel <> 0 Then
            Comun.Box.MensajeExclamativo("Los paréntesis de la fórmula no están equilibrados.")
            Return False
        End If
        For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(formula, "\[([^\]]*)\]")
            ' After DeshumanizarFormula, the text inside brackets is compared with each column's
            ' Id, not with its name.
            If Not consulta.ObjetosConsulta.Any(Function(o) o.Id.ToString = m.Groups(1).Value) Then
                Comun.Box.MensajeExclamativo("La columna " & m.Value & " no existe en la consulta.")
                Return False
            End If
        Next
        ' The column check alone does not catch a lone "[" or "]", so the counts of opening and
        ' closing brackets are compared here.
        If formula.Count(Function(c) c = "["c) <> formula.Count(Function(c) c = "]"c) Then
            Comun.Box.MensajeExclamativo("Los corchetes de la fórmula no están equilibrados.")
            Return False
        End If
        Return True
    End Function
End Class
End Namespace
