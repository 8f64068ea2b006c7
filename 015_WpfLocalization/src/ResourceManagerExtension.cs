/*
 * Markup extension that gives XAML a ResourceManager, loaded through LocalizationManager either
 * from a Type or from an assembly name plus base name. The first successful load is cached in
 * _manager, so later ProvideValue calls return that same instance even if the properties change
 * afterwards.
 */
using System;
using System.Resources;
using System.Windows.Markup;

namespace WpfLocalization {
    [MarkupExtensionReturnType(typeof(ResourceManager))]
    public class ResourceManagerExtension : MarkupExtension {
        private ResourceManager _manager;
        private Type _type;
        private string _assemblyName;
        private string _baseName;
        public Type Type {
            get => this._type;
            set => this._type = value;
        }
        public string AssemblyName {
            get => this._assemblyName;
            set => this._assemblyName = value;
        }
        public string BaseName {
            get => this._baseName;
            set => this._baseName = value;
        }
        public ResourceManagerExtension() { }
        public ResourceManagerExtension(Type type) {
            this.Type = type;
        }

        /// <summary>
        /// Type wins over AssemblyName and BaseName; if Type is null and either name is empty, null
        /// is returned without caching, so a later call can still load.
        /// </summary>
        public override object ProvideValue(IServiceProvider serviceProvider) {
            if(this._manager == null) {
                if(this.Type != null) {
                    this._manager = LocalizationManager.LoadResourceManager(Type);
                } else {
                    if(string.IsNullOrEmpty(AssemblyName) || string.IsNullOrEmpty(BaseName)) {
                        return null;
                    }
                    this._manager = LocalizationManager.LoadResourceManager(AssemblyName, BaseName);
                }
            }
            return this._manager;
        }
    }
}
