/*
 * Wraps a procedure call given either as an identifier with an argument list or as a
 * ProcedureNode, and renders it as SQL. When the identifier field is null, the identifier and
 * arguments come from Call. In subquery context the output is a message-formatted call with or
 * without arguments. Outside one, an identifier-built call renders the identifier alone or with
 * its arguments, while a ProcedureNode call is prefixed with message text and ends with a line
 * break.
 */
using Sydadex.Sql;
using System;
using System.Collections.Generic;
using System.Text;

internal sealed class ProcedureCallNode : ScriptNode, IWorkFlowProcedure
{
	private readonly IdentifierNode procedure;

	private readonly ProcedureNodeList arguments;

	internal readonly ProcedureNode Call;

	IIdentifier IWorkFlowProcedure.Procedure
	{
		get
		{
			IIdentifier result;
			// Prefers the explicit identifier and falls back to Call's identifier.
			if (this.procedure == null)
			{
				result = this.Call.Identifier;
			}
			else
			{
				result = this.procedure;
			}
			return result;
		}
	}

	public IEnumerable<IWorkFlowProcedure> Calls
	{
		get
		{
			IEnumerable<IWorkFlowProcedure> result;
			// Prefers Call's calls. With neither Call nor identifier set, it throws
			// NotSupportedException.
			if (this.Call != null)
			{
				result = this.Call.Calls;
			}
			else
			{
				if (this.procedure == null)
				{
					throw new NotSupportedException();
				}
				result = this.procedure.Calls;
			}
			return result;
		}
	}

	public ProcedureCallNode(IdentifierNode procedure, ProcedureNodeList arguments)
	{
		this.procedure = procedure;
		this.arguments = arguments;
	}

	public ProcedureCallNode(ProcedureNode call)
	{
		this.Call = call;
	}

	internal override string ToSql(QueryContext context)
	{
		IdentifierNode identifier = (this.procedure == null) ? this.Call.Identifier : this.procedure;
		ProcedureNodeList args = (this.procedure == null) ? this.Call.GetArguments() : this.arguments;
		string result;
		if (context.IsSubquery())
		{
			if (args == null)
			{
				result = string.Format(Messages.Get(-594377370), identifier.ToSql(context));
			}
			else
			{
				result = string.Format(Messages.Get(-594371948), identifier.ToSql(context), args.ToSql(context));
			}
		}
		else
		{
			if (this.Call == null)
			{
				if (args == null)
				{
					result = this.procedure.ToSql(context);
				}
				else
				{
					result = string.Format(Messages.Get(-594376239), this.procedure.ToSql(context), args.ToSql(context));
				}
			}
			else
			{
				if (this.Call.GetTarget() != null)
				{
					string.Concat(new string[]
					{
						Messages.Get(-594366581),
						this.Call.GetTarget().ToSql(context),
						Messages.Get(-594366589)
					});
				}
				StringBuilder stringBuilder = new StringBuilder();
				stringBuilder.AppendLine(Messages.Get(-594371906) + this.Call.ToSql(context));
				result = stringBuilder.ToString();
			}
		}
		return result;
	}

	internal override IEnumerable<ScriptNode> GetChildNodes()
	{
		return this.TrimNodesList(new object[]
		{
			this.Call,
			this.arguments,
			this.procedure
		});
	}
}
