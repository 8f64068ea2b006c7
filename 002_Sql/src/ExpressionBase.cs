/*
 * Abstract base whose subclasses render themselves only as plain text through ToText.
 */
#pragma warning disable 219

abstract class ExpressionBase
{
	public abstract string ToText();
}
