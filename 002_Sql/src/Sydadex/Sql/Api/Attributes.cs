using System;

namespace Sydadex.Sql {
    /// <summary>Gives a class or interface its name in SDL, the Sydadex serialisation language.</summary>
    [AttributeUsage(AttributeTargets.Class | AttributeTargets.Interface, Inherited = true)]
    public sealed class SDL : Attribute {
        internal readonly string emy;

        public SDL(string name) {
            emy = name;
        }

        public string Name {
            get { return emy; }
        }
    }
}
