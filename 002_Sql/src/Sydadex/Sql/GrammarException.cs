/*
 * QueryException subtype with the four standard exception constructors, including the
 * serialization one. Handlers that catch QueryException also catch it.
 */
using System;
using System.Runtime.Serialization;
using Sydadex.Sql;

namespace Sydadex.Sql
{
    [Serializable()]
    public class GrammarException : QueryException
    {
        public GrammarException()
        {
        }

        public GrammarException(string message)
            : base(message)
        {
        }

        public GrammarException(string message, System.Exception innerException)
            : base(message, innerException)
        {
        }

        protected GrammarException(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
        }
    }
}
