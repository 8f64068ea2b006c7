internal sealed partial class FileTreeKey : ExpressionNode
{
    /// <summary>
    /// Passes the value string unchanged to the ExpressionNode base constructor.
    /// </summary>
    public FileTreeKey(string valor) : base(valor)
    {
    }
}
