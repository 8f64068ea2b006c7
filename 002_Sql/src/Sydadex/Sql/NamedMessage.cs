/*
 * Renders a list of items under a header built from an optional label, choosing between a one-line
 * layout and an indented multi-line layout in ToString.
 */
using System; 
using System.Collections.Generic; 
using System.Linq; 
using System.Text; 
using Microsoft.VisualBasic.CompilerServices; 

namespace Sydadex.Sql
{
    sealed class NamedMessage:MessageBase
    {
        private string _label;
        public NamedMessage()
        {
        }

        public NamedMessage(System.Collections.Generic.IEnumerable<string> items) : this(string.Empty, items)
        {
        }

        public NamedMessage(string label, System.Collections.Generic.IEnumerable<string> items) : base(items)
        {
            SetLabel(label);
        }

        internal string GetLabel()
        {
            return _label;
        }

        internal void SetLabel(string value)
        {
            _label = value;
        }

        public override string ToString()
        {
            var sb = new System.Text.StringBuilder();
            string marker;
            // CompareString treats null as empty, so a null label, as left by the parameterless
            // constructor, also yields the bare "ó" marker.
            if (!(Operators.CompareString(GetLabel(), string.Empty, false) == 0))
            {
                marker = "ó[" + GetLabel();
            }
            else
            {
                marker = "ó";
            }

            string header;
            header = marker;
            // A lone "[]" item is written on the header line followed by " [];".
            if (_items.Count == 1 && Operators.CompareString(_items.Single(), "[]", false) == 0)
            {
                sb.AppendLine(header + " [];");
            }
            else if (_items.Count == 1 && _items.Single().Lineas().Count() == 1)
            {
                // A single one-line item stays on the header line after " [".
                sb.AppendLine(header + " [" + _items.Single());
            }
            else
            {
                sb.AppendLine(header);
                // For label "x" and items {"a","b"}, this writes "ó[x" and then Tabulado() applied
                // to "a,\r\nb".
                sb.AppendLine(string.Join(",\r\n", _items).Tabulado());
            }

            return sb.ToString();
        }
    }
}
