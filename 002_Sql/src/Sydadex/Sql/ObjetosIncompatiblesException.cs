/*
 * QueryException for objects that cannot be combined. The parameterless constructor supplies the
 * default message "Los objetos no son compatibles", and a serialization constructor is included.
 */
using System;
using System.Runtime.Serialization;
using Sydadex.Sql;

namespace Sydadex.Sql
{
    [Serializable()]
    public class ObjetosIncompatiblesException : QueryException
    {
        public ObjetosIncompatiblesException(string message)
            : base(message)
        {
        }

        public ObjetosIncompatiblesException()
            : base("Los objetos no son compatibles")
        {
        }

        public ObjetosIncompatiblesException(string message, System.Exception innerException)
            : base(message, innerException)
        {
        }

        protected ObjetosIncompatiblesException(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
        }
    }
}
