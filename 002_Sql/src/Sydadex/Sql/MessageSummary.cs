/*
 * Renders the items held by MessageBase as table lines, each one prefixed with "Tabla ".
 */
using System; 
using System.Collections.Generic; 
using System.Linq; 
using System.Text; 
using Microsoft.VisualBasic; 

namespace Sydadex.Sql
{
    sealed class MessageSummary:MessageBase
    {
        public MessageSummary(System.Collections.Generic.IEnumerable<string> items) : base(items)
        {
        }

        public override string ToString()
        {
            var sb = new System.Text.StringBuilder();
            // One item with a single Lineas() entry gives one line, and no items give an empty
            // string.
            if (_items.Count == 1 && _items.Single().Lineas().Count() == 1)
            {
                sb.AppendLine("Tabla " + _items.Single());
            }
            else if (_items.Count > 0)
            {
                sb.AppendLine("Tablas"); 
                // Duplicates are dropped only in this branch, so {A,B,A} gives "Tabla A" and
                // "Tabla B" under the "Tablas" header.
                sb.AppendLine("Tabla " + string.Join("\r\nTabla ", _items.Distinct())); 
            }

            return sb.ToString();
        }
    }
}
