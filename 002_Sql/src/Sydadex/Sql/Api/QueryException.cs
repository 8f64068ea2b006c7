using System;
using System.Runtime.Serialization;

namespace Sydadex.Sql {
    /// <summary>An error in a Sydadex SQL query or script: it can't be parsed or translated.</summary>
    [Serializable()]
    public class QueryException : SydadexException {
        public QueryException() {
        }

        public QueryException(string message) : base(message) {
        }

        public QueryException(string message, Exception innerException) : base(message, innerException) {
        }

        protected QueryException(SerializationInfo info, StreamingContext context) : base(info, context) {
        }
    }
}
