/*
 * Builds ResourceManager instances that look up localized resources, either from a type's assembly
 * and full name or from a named assembly and base name.
 */
using System;
using System.Reflection;
using System.Resources;

namespace WpfLocalization {
    // Loads the ResourceManager that ResourceManagerExtension hands to XAML.
    public static class LocalizationManager {
        public static ResourceManager LoadResourceManager(Type type) {
            return new ResourceManager(type);
        }

        public static ResourceManager LoadResourceManager(string assemblyName, string baseName) {
            return new ResourceManager(baseName, Assembly.Load(assemblyName));
        }
    }
}
