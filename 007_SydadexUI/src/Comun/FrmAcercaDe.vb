' Builds an "about" dialog from the attributes of a caller-supplied assembly, showing its title,
' product and file version with the process bitness, plus the active proxy description. The nested
' reader class looks up each assembly attribute on demand, falling back when the file version or
' product is missing. The constructor first fills the version label from the file version, and a
' later assignment to VersionDeployment rewrites that label with the deployment version. The proxy
' link opens the proxy form and then refreshes the proxy label.
Imports System.Reflection
Imports Sydadex.BI.Core
Imports Sydadex.Framework.Data
Imports Sydadex.Framework.Interfaz
Imports QWhale.Common
Imports Sydadex.BI.Repositorio

Namespace Comun
Public NotInheritable Class FrmAcercaDe
    Private AssInfo As AssemblyInfo
    Private _VersionDeployment As String

    ''' <summary>
    ''' Setting this replaces the version label text, so "1.2" on a 64-bit process shows "Version
    ''' 1.2 (64 bits)".
    ''' </summary>
    Public Property VersionDeployment As String
        Get
            Return _VersionDeployment
        End Get
        Set(ByVal value As String)
            _VersionDeployment = value
            Dim plataforma As String = If(Environment.Is64BitProcess, "64 bits", "32 bits")
            Me.LabelVersion.Text = String.Format("Version {0} ({1})", Me.VersionDeployment, plataforma)
        End Set

    End Property

    Private _Repo As Repo
    Public Sub New(ByVal miRepo As Repo, ByVal miAssembly As [System].Reflection.Assembly)
        InitializeComponent()
        _Repo = miRepo
        ' Assigning "?" writes a placeholder label that the file-version line below overwrites.
        Me.VersionDeployment = "?"
        AssInfo = New AssemblyInfo(miAssembly)
        Me.TextBoxDescription.Text = String.Empty
        Me.Text = String.Format("Acerca de {0}", AssInfo.Titulo)
        Me.LabelProductName.Text = AssInfo.Producto
        Me.LabelCopyright.Text = "Todos los derechos reservados."
        Me.LabelCompanyName.Text = "Ejemplo Sistemas S.L."
        Dim plataforma As String = If(Environment.Is64BitProcess, "64 bits", "32 bits")
        Me.LabelVersion.Text = String.Format("Version {0} ({1})", AssInfo.FileVersion, plataforma)
        ActualizarInfoProxy()
    End Sub

    Private Sub ActualizarInfoProxy()
        ' Runs from the constructor and again after the proxy form is shown, so the label follows
        ' any change made there.
        lblInfoProxy.Text = String.Format("({0})", Proxy.DescripcionProxyActivo())
    End Sub

    Private Shared Function FechaEnsamblado() As String
        Return Sydadex.Framework.General.Helpers.FechaEnsamblado().ToString("dd/MMM/yyyy")
    End Function

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OKButton.Click
        ' Holding Ctrl while pressing OK shows an info message and leaves the dialog open.
        If My.Computer.Keyboard.CtrlKeyDown Then
            BoxBI.MensajeInfo("CtrlKeyDown: Not assertion")
        Else
            Me.Close()
        End If
    End Sub


    Private Sub lnkProxy_LinkClicked(sender As Object, e As EventArgs) Handles lnkProxy.LinkClicked
        frmProxy.Mostrar()
        ActualizarInfoProxy()
    End Sub

    Private Class AssemblyInfo
        Dim Assembly As Assembly

        Public Sub New(ByVal ass As [System].Reflection.Assembly)
            Assembly = ass
        End Sub

        Public Function Titulo() As String
            Return (DirectCast(Attribute.GetCustomAttribute(Assembly, GetType(AssemblyTitleAttribute)), AssemblyTitleAttribute)).Title
        End Function

        Public Function FileVersion() As String
            Dim attribute As AssemblyFileVersionAttribute = DirectCast(System.Attribute.GetCustomAttribute(Assembly, GetType(AssemblyFileVersionAttribute)), AssemblyFileVersionAttribute)
            ' If there is an attribute, return its value; otherwise, return "?"
            If attribute IsNot Nothing Then
                Return attribute.Version
            Else
                ' For a missing file version attribute the label then reads "Version ? (32 bits)"
                ' or "(64 bits)".
                Return "?"
            End If
        End Function

        Public Function Producto() As String
            Dim r As String
            Try
                ' A missing product attribute makes the cast yield Nothing, so reading Product
                ' throws and the catch supplies the fixed fallback name.
                r = (DirectCast(Attribute.GetCustomAttribute(Assembly, GetType(AssemblyProductAttribute)), AssemblyProductAttribute)).Product
            Catch ex As Exception
                r = "Sydadex Classic"
            End Try
            Return r

        End Function

    End Class


End Class
End Namespace
