using System.Collections.Generic;
using System.Text;

namespace Sydadex.Sql
{
    /// <summary>
    /// Extensiones de String.
    /// </summary>
    public static partial class ExtensionesDeString
    {
        /// <summary>
        /// Descompone una lista de comandos separado por comas en sus partes. Esto es, un <see cref="IEnumerable{String}"/> de String. Nótese que no simplemente no solamente 
        /// separa por comas en el texto, sino que también puede manejar comas entre comillas, usando el escape (una comilla doble "" que significa que la comilla no termina).
        /// </summary>
        /// <param name="Texto">Texto que contiene los importes, separado por comas.</param>
        /// <returns>Las partes del texto.</returns>
        public static IEnumerable<string> Descomponer(this string Texto)
        {
            // A quote toggles quoted mode and is dropped from the output. An escaped "" closes and
            // reopens quoting, so both quotes vanish, and `a""b` becomes `ab`.
            bool EsComillado = false;
            StringBuilder Temporal = new StringBuilder();

            foreach (char Caractér in Texto.ToCharArray())
            {
                if (!EsComillado && Caractér.ToString() == "\"")
                {
                    EsComillado = true;
                }
                else if (EsComillado && Caractér.ToString() == "\"")
                {
                    EsComillado = false;
                }
                else if (!EsComillado && Caractér.ToString() == ",")
                {
                    yield return Temporal.ToString();
                    Temporal = new StringBuilder();
                }
                else
                {
                    Temporal.Append(Caractér);
                }
            }
            // The last part is always yielded, so an empty string gives one empty part and a
            // trailing comma gives an extra empty part.
            yield return Temporal.ToString();
        }

    }

}
