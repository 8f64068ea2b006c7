/*
 * Holds the outcome of an action: a message, a result type and an optional data object.
 */
namespace Sydadex.Sql
{
    public class ActionResult
    {
        private string message;

        private ActionResultType actionResultType;

        private object data;

        public ActionResult()
        {
        }

        /// <summary>
        /// Giving a message also marks the result as Done; the parameterless constructor leaves the
        /// type at its enum default.
        /// </summary>
        public ActionResult(string msg)
        {
            this.Message = msg;
            this.ActionResultType = ActionResultType.Done;
        }

        public string Message
        {
            get
            {
                return this.message;
            }
            set
            {
                this.message = value;
            }
        }

        public ActionResultType ActionResultType
        {
            get
            {
                return this.actionResultType;
            }
            set
            {
                this.actionResultType = value;
            }
        }

        public object Data
        {
            get
            {
                return this.data;
            }
            set
            {
                this.data = System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(value);
            }
        }
    }
}
