using System.Collections.Generic;

namespace Sydadex.Sql
{
    /// <summary>
    /// Extensiones de Snowflake.
    /// </summary>
    public static class ExtensionesDeSnowflake
    {
        /// <summary>
        /// Obtiene un <see cref="IEnumerable{IRelacion}"/> de las Relaciones de la consulta en forma aplanada, aplicando un recorrido en profunidad (depth-first).
        /// </summary>
        /// <param name="This">Snowflake a recorrer.</param>
        /// <returns>Relaciones en orden depth-first.</returns>
        private static IEnumerable<IRelacion> Relaciones(Snowflake This)
        {
            // Each parent table's join is yielded before the joins beneath it, which gives a
            // pre-order, depth-first walk.
            foreach (SnowflakeTable Tabla in This.ParentTables)
            {
                yield return Tabla.Join;
                // Nested iterators recurse once per level, so very deep snowflakes cost a nested
                // enumerator for each level.
                foreach (IRelacion Relacion in Relaciones(Tabla))
                {
                    yield return Relacion;
                }
            }
        }

    }

}
