namespace Sydadex.Sql
{
    /// <summary>
    /// Has no state or behaviour beyond its public parameterless constructor.
    /// </summary>
    public partial class Merge : ScriptNode
    {
        // Methods
        public Merge()
        {
        }
    }
}
