namespace Sydadex.Sql
{
    /// <summary>
    /// Has no state or behaviour beyond its public parameterless constructor.
    /// </summary>
    public class Merge
    {
        // Methods
        public Merge()
        {
        }
    }
}
