/*
 * An ArgumentException subtype that carries only a message. Its private serialization constructor
 * lets the condition be rebuilt when deserialized, matching the Serializable attribute.
 */
#pragma warning disable 219

[global::System.Serializable]
sealed class InvalidSqlArgumentException : global::System.ArgumentException
{
	public InvalidSqlArgumentException(string message) : base(message)
	{
	}
	private InvalidSqlArgumentException(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : base(info, context)
	{
	}
}
