Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Module ExtensionesDeSydadexProduct

#Region "Armas secretas"


    <Extension()>
    Public Function ProductAssemblyName(prod As SydadexProducts) As String
        ' Only ERP and ETL have assembly names that differ from their enum names.
        If prod = SydadexProducts.SydadexErp Then
            Return "SydadexOblavan"
        ElseIf prod = SydadexProducts.SydadexEtl Then
            Return "SydadexETL"
        Else
            Return prod.ToString
        End If
    End Function
    ''' <summary>
    ''' Indica si el producto es un exe (Pe. Motor, Contenedor, BusinessStudio, DataStudio, etc.) o si es un 
    ''' complemento del propio motor (Pe. importador, exportador, etc.)
    ''' </summary>
    <Extension()>
    Public Function IsSquirrell(product As SydadexProducts) As Boolean
        ' None, Console and Excel are the only products excluded.
        Return Not product.IsIn({SydadexProducts.None, SydadexProducts.SydadexConsole, SydadexProducts.QuanoRex})
    End Function
#End Region


    ''' <summary>
    ''' Devuelve las releases full en arq 64 del producto
    ''' </summary>
    <Extension()>
    Public Function FullReleases64(product As SydadexProducts) As IEnumerable(Of UpdateRelease)
        Return product.FullReleases(Architectures.x64)
    End Function

    ''' <summary>
    ''' Devuelve las releases full en la arq del producto
    ''' </summary>
    <Extension()>
    Public Function FullReleases(product As SydadexProducts, arch As Architectures) As IEnumerable(Of UpdateRelease)
        ' Materialised with ToList, so Last and repeated enumeration work on one fixed list.
        Return _
            UpdatesBucket.Releases(product, arch).Where(Function(r) r.UpdateType = UpdatesType.Full).ToList
    End Function

    ''' <summary>
    ''' Devuelve la ultima release full en arq 64 del producto
    ''' </summary>
    <Extension()>
    Public Function LastRelease64(product As SydadexProducts) As UpdateRelease
        Return product.LastRelease(Architectures.x64)
    End Function

    ''' <summary>
    ''' Devuelve la ultima release full en la arq del producto
    ''' </summary>
    <Extension()>
    Public Function LastRelease(product As SydadexProducts, arch As Architectures) As UpdateRelease
        ' The last element is taken as the newest, so this depends on bucket order. Last
        ' throws when the product has no full release for that architecture.
        Return product.FullReleases(arch).Last
    End Function

    <Extension()>
    Public Function ExistsRelease(product As SydadexProducts, v As Version, arch As Architectures) As Boolean
        Return product.GetRelease(v, arch) IsNot Nothing
    End Function
    <Extension()>
    Public Function GetRelease(product As SydadexProducts, v As Version, arch As Architectures) As UpdateRelease
        ' Version.Equals compares every component, so 1.2 is not equal to 1.2.0 (build -1 vs
        ' 0). The result is Nothing when there is no exact match.
        Return product.FullReleases(arch).Where(Function(release) _
                                                      release.Version.Equals(v)).FirstOrDefault
    End Function

    ''' <summary>
    ''' Devuelve la URL donde se guardan las releases de esta arq y producto
    ''' </summary>
    <Extension()>
    Public Function UpdatesLocation(product As SydadexProducts, arch As Architectures) As Uri
        Return UpdatesBucket.UpdatesLocation(product, arch)
    End Function

    ''' <summary>
    ''' Devuelve la versión de la última release de la aquitectura pasada
    ''' </summary>
    <Extension()>
    Public Function LastVersionAvailable(product As SydadexProducts, arch As Architectures) As Version
        Return product.LastRelease(arch).Version
    End Function

    ''' <summary>
    ''' Devuelve la versión de la última release de 64 bits
    ''' </summary>
    <Extension()>
    Public Function LastVersionAvailable64(product As SydadexProducts) As Version
        Return product.LastVersionAvailable(Architectures.x64)
    End Function

    <Extension()>
    Public Function LastVersionForMSI(product As SydadexProducts) As UpdateInfo

        ' MSI data lives at the bucket root, not under the per-product UpdatesLocation used
        ' for squirrel releases.
        Dim f = UpdatesBucket.Uri

        Dim logUrl = f.CombineUrl("log.txt")

        ' The file name uses the enum name, not ProductAssemblyName, so SydadexErp looks for
        ' SydadexErp.msi.
        Dim releaseUrl = f.CombineUrl($"{product.ToString}.msi")

        Dim log = logUrl.TrySydadexDeserialize(Of List(Of ReleaseLog))

        ' The log entry is named after the enum plus "MSI", e.g. SydadexErpMSI.
        ' SingleOrDefault throws if the log has two such entries. A missing log is treated as
        ' empty and gives Nothing.
        Dim version = log.EmptyIfNull.Where(Function(p) p.Name = $"{product.ToString}MSI").SingleOrDefault

        If version Is Nothing Then Return Nothing

        Return New UpdateInfo With {
            .Name = version.Name,
            .ReleaseMode = ReleaseMode.MSI,
            .Architecture = Architectures.x64,
            .PublicationDate = version.EndTime,
            .Version = version.Version,
            .MsiDownloadUri = releaseUrl,
            .VersionExpirationDate = version.ExpirationDate,
            .SizeInMb = releaseUrl.DownloadSizeInMb
        }

    End Function

    ''' <summary>
    ''' Intenta devolver los datos de la última versión del producto para actualizaciones sequirrel.
    ''' Si no puede devuelve nothing
    ''' </summary>
    <Extension()>
    Public Function TryLastVersionForSquirrel(product As SydadexProducts, arch As Architectures) As UpdateInfo
        Return [Try](Of UpdateInfo)(Function() product.LastVersionForSquirrel(arch), Nothing)
    End Function

    ''' <summary>
    ''' Devuelve los datos de la última versión del producto para actualizaciones sequirrel
    ''' </summary>
    <Extension()>
    Public Function LastVersionForSquirrel(product As SydadexProducts, arch As Architectures) As UpdateInfo

        'Obtengo el último release del producto
        Dim release = product.LastRelease(arch)
        If release Is Nothing Then Return Nothing

        'El updateinfo generico de sydadex
        Dim info = CommonResources.UpdateInfo
        Dim v = release?.Version

        Dim log = UpdatesLocation(product, arch).CombineUrl("log.txt").
            TrySydadexDeserialize(Of IEnumerable(Of ReleaseLog)).EmptyIfNull.
                                       Where(Function(l) l.Version.ToString = v.ToString).LastOrDefault

        Dim result As UpdateInfo =
        New UpdateInfo With {
            .Name = product.DescriptionAttribute,
            .Architecture = arch,
            .UpdatesLocation = info.UpdatesLocation,
            .Version = v,
            .ReleaseMode = ReleaseMode.Squirrel}

        result.SizeInMb = release.Uri.DownloadSizeInMb

        ' Without a log entry for the version, the publication and expiration dates stay
        ' unset.
        If log IsNot Nothing Then
            result.PublicationDate = log.EndTime
            result.VersionExpirationDate = log.ExpirationDate
        End If

        Return result

    End Function

End Module
