using System.CodeDom.Compiler;
using System.Diagnostics;
using System.Globalization;
using System.Resources;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

/// <summary>
///   Clase de recurso fuertemente tipado, para buscar cadenas traducidas, etc.
/// </summary>
[GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")]
[DebuggerNonUserCode]
[HideModuleName]
[StandardModule]
internal sealed class MyResources
{
    private static ResourceManager resourceMan;

    private static CultureInfo resourceCulture;

    /// <summary>
    ///   Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
    /// </summary>
    internal static ResourceManager GetResourceManager()
    {
        if (ReferenceEquals(resourceMan, null))
        {
            ResourceManager resourceManager = new ResourceManager("Sydadex.Sql.My.Resources.Resources", typeof(MyResources).Assembly);
            resourceMan = resourceManager;
        }
        return resourceMan;
    }

    /// <summary>
    ///   Reemplaza la propiedad CurrentUICulture del subproceso actual para todas las búsquedas
    ///   de recursos mediante esta clase de recurso fuertemente tipado.
    /// </summary>
    internal static CultureInfo GetCulture()
    {
        return resourceCulture;
    }

    internal static void SetCulture(CultureInfo value)
    {
        resourceCulture = value;
    }
}
