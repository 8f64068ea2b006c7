Namespace My
    ''' <summary>
    ''' My.Application of the WPF program: its running BellaLin application.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Module MyWpfExtension
        Friend ReadOnly Property Application() As Global.BellaLin.View.Application
            Get
                Return CType(Global.System.Windows.Application.Current, Global.BellaLin.View.Application)
            End Get
        End Property
    End Module
End Namespace
