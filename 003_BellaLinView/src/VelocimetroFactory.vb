''' <summary>
''' Offers a fixed catalogue of DevExpress circular gauge model types, each paired with a localized
''' caption from Common.Language.Literals, and creates a gauge model from a chosen type. The
''' catalogue is built on the first read of StyleTypes and shared by all callers through a Shared
''' field. CreateModelByStyleType creates the instance for a chosen type, and DefaultEstyleType
''' gives the type to use when no other is chosen.
''' </summary>
Public NotInheritable Class VelocimetroFactory
    ''' <summary>
    ''' Carries only the caption shown for a gauge style.
    ''' </summary>
    Public Class StyleTypeDescriptor
        Public Property DisplayText As String
    End Class

    ''' <summary>
    ''' Builds the catalogue on the first call and returns the same dictionary afterwards, so a
    ''' caller that modifies it changes it for every other caller too.
    ''' </summary>
    Public Shared ReadOnly Property StyleTypes As Dictionary(Of Type, StyleTypeDescriptor)
        Get
            If _StyleTypes Is Nothing Then _StyleTypes = CreateStyleTypes()
            Return _StyleTypes
        End Get
    End Property
    Private Shared _StyleTypes As Dictionary(Of Type, StyleTypeDescriptor)
    ''' <summary>
    ''' Registers fourteen model types, each added once. Dictionary.Add throws on a repeated key, so
    ''' a new style needs a type not already listed.
    ''' </summary>
    Private Shared Function CreateStyleTypes() As Dictionary(Of Type, StyleTypeDescriptor)
        Dim dic As New Dictionary(Of Type, StyleTypeDescriptor)
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularDefaultModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals._Default})
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularCleanWhiteModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals.CleanWhite})
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularCosmicModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals.Cosmic})
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularSmartModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals.Intelligent})
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularRedClockModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals.RedClock})
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularProgressiveModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals.Progressive})
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularEcoModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals.Echo})
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularFutureModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals.Futuristic})
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularClassicModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals.Classic})
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularIStyleModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals.IStyle})
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularYellowSubmarineModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals.YellowSubmarine})
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularMagicLightModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals.MagicLight})
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularFlatLightModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals.FlatLight})
        dic.Add(GetType(DevExpress.Xpf.Gauges.CircularFlatDarkModel), New StyleTypeDescriptor With {.DisplayText = Common.Language.Literals.FlatDark})
        Return dic
    End Function
    ''' <summary>
    ''' Creates the model with the type's parameterless constructor. The type need not be a key of
    ''' StyleTypes, but it must derive from CircularGaugeModel or the conversion of the result
    ''' fails.
    ''' </summary>
    Public Shared Function CreateModelByStyleType(styleType As Type) As DevExpress.Xpf.Gauges.CircularGaugeModel
        Return Activator.CreateInstance(styleType)
    End Function
    ''' <summary>
    ''' Default style, which is also the first entry registered in StyleTypes.
    ''' </summary>
    Public Shared ReadOnly DefaultEstyleType As Type = GetType(DevExpress.Xpf.Gauges.CircularDefaultModel)
End Class
