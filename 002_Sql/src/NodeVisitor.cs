/*
 * Declares, on an abstract partial class derived from ValueSourceBase, a long flat table of
 * protected hooks that each take a sequence of ParseItem values and return one object, so results
 * of any type pass through a single common signature. A concrete subclass supplies the abstract
 * hooks. Each virtual hook carries one of a few default bodies: it returns FirstValue or
 * SecondValue of the items, returns CollectList of the items, returns a fixed null, true or false,
 * or throws what Unsupported yields for the items. None of the bodies here touches a field, and no
 * hook calls a sibling hook. Their declaration order therefore has no effect on behaviour, and any
 * single hook can be overridden on its own.
 */
using System.Collections.Generic;

internal abstract partial class NodeVisitor : ValueSourceBase
{
    /// <summary>
    /// ReturnFirst has no fallback body, so the subclass alone decides what it yields. Whatever
    /// that is, a number or null included, reaches the caller typed as object. The caller has to
    /// cast it or pattern-match it, for instance with result is string s, before it can use it as
    /// anything more specific.
    /// </summary>
    protected abstract object ReturnFirst(IEnumerable<ParseItem> items);
    /// <summary>
    /// The abstract members here must be overridden by a concrete subclass before it compiles;
    /// the virtual ones pass a child's value on, gather a list or refuse the rule. Removing or
    /// renaming a hook turns the matching override into a compile error, because that override
    /// no longer has a base member to override.
    /// </summary>
    protected abstract object BuildExecute(IEnumerable<ParseItem> items);
    /// <summary>
    /// An override must declare its parameter as IEnumerable&lt;ParseItem&gt;. Writing override
    /// with List&lt;ParseItem&gt; or ParseItem[] instead is rejected, because an override needs
    /// matching parameter types. A subclass that drops the override keyword and uses new only hides
    /// this member, which leaves it abstract and the subclass still unable to compile.
    /// </summary>
    protected abstract object ReduceSmtpAddress(IEnumerable<ParseItem> items);
    /// <summary>
    /// Passes the whole items sequence to CollectList and returns that result untouched. With four
    /// items, all four go along, because this body neither skips nor reorders entries. Only the
    /// reference to the sequence is passed, so this body does not itself force a lazily produced
    /// sequence to be enumerated.
    /// </summary>
    protected virtual object CollectScriptNodes(IEnumerable<ParseItem> items) { return CollectList(items); }
    /// <summary>
    /// The throw statement lets this body leave out a return, since control can never reach its
    /// end. A call therefore ends with the exception object that Unsupported built for these items.
    /// If Unsupported itself throws while building that object, the caller sees that exception
    /// instead.
    /// </summary>
    protected virtual object CreateSqFromNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// If an override returns an int, it arrives boxed, and unboxing must name that same type.
    /// (int)result works, but (long)result on a boxed 5 throws InvalidCastException. A caller that
    /// wants a long has to write (long)(int)result.
    /// </summary>
    protected abstract object ReduceIntegerValue(IEnumerable<ParseItem> items);
    /// <summary>
    /// None of the abstract hooks in this stretch has a shared body to fall back on. An override
    /// that needs exactly one element should check the count first, because Enumerable.First on an
    /// empty sequence throws InvalidOperationException. FirstOrDefault returns null for an empty
    /// sequence of ParseItem instead.
    /// </summary>
    protected abstract object ReduceCleanedStringValue(IEnumerable<ParseItem> items);
    /// <summary>
    /// If an override returns a double, unboxing fails the same way when the type differs.
    /// (float)result on a boxed 2.5 throws InvalidCastException, while (float)(double)result gives
    /// 2.5f.
    /// </summary>
    protected abstract object ReduceDoubleValue(IEnumerable<ParseItem> items);
    /// <summary>
    /// Despite the pass-first wording in its name, this hook has no body here. It does not fall
    /// back to FirstValue the way the virtual ForwardFirstChild hooks do, so each subclass decides
    /// what it returns.
    /// </summary>
    protected abstract object ReducePassFirstAa(IEnumerable<ParseItem> items);
    protected abstract object ReduceNameValue(IEnumerable<ParseItem> items);
    protected abstract object ReduceStringValue(IEnumerable<ParseItem> items);
    /// <summary>
    /// No default null is supplied here, unlike ReturnNull01 to ReturnNull06, whose bodies return
    /// null. An override may still return null, and any caller that receives the object must be
    /// ready for it.
    /// </summary>
    protected abstract object ReduceNullValue(IEnumerable<ParseItem> items);
    protected abstract object ReduceNegativeIntegerValue(IEnumerable<ParseItem> items);
    /// <summary>
    /// Negating a double never overflows: -double.MaxValue is representable and NaN stays NaN.
    /// Negating 0.0 gives negative zero, which compares equal to 0.0 under == yet yields negative
    /// infinity when 1 is divided by it. An override that negates a parsed double needs no range
    /// check, but it can produce that signed zero.
    /// </summary>
    protected abstract object ReduceNegativeDoubleValue(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstAb(IEnumerable<ParseItem> items);
    /// <summary>
    /// Overriding is the only way to make this hook return a value. An override that calls
    /// base.CreateRkNode still throws, so an override meant to succeed must not delegate to the
    /// base body.
    /// </summary>
    protected virtual object CreateRkNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object ReduceUnaryExpression(IEnumerable<ParseItem> items);
    /// <summary>
    /// The call to Unsupported happens before anything is thrown, so Unsupported runs even for an
    /// empty items sequence. Whatever it does with the items happens on every call that reaches
    /// this default.
    /// </summary>
    protected virtual object CreateQbNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object ReduceParenExpression(IEnumerable<ParseItem> items);
    protected abstract object ReduceQuotedValue(IEnumerable<ParseItem> items);
    protected abstract object BuildSubqueryDistinct(IEnumerable<ParseItem> items);
    /// <summary>
    /// Returns SecondValue of the same items with no further work. The result goes back as is, so
    /// if SecondValue yields null, so does this hook. Overriding it replaces only this entry point.
    /// ForwardSecondChild02, 03 and 04 keep their own identical bodies and are unaffected.
    /// </summary>
    protected virtual object ForwardSecondChild01(IEnumerable<ParseItem> items) { return SecondValue(items); }
    /// <summary>
    /// Despite its name, this body builds nothing: it throws whatever Unsupported returns for the
    /// items. Because nothing is checked first, that holds even when the items sequence has no
    /// entries at all.
    /// </summary>
    protected virtual object CreateEmptyNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// Each ForwardFirstChild hook has the same single statement, return FirstValue(items). Because
    /// each is its own virtual member, a subclass can change the result for ForwardFirstChild05
    /// alone while ForwardFirstChild04 and ForwardFirstChild06 keep forwarding.
    /// </summary>
    protected virtual object ForwardFirstChild01(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild02(IEnumerable<ParseItem> items) { return FirstValue(items); }
    /// <summary>
    /// Dispatch is virtual, so a call made through a NodeVisitor reference reaches a subclass
    /// override of this hook. A subclass method with the same name declared with new instead of
    /// override is skipped by such calls, and they still land on this FirstValue body.
    /// </summary>
    protected virtual object ForwardFirstChild03(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild04(IEnumerable<ParseItem> items) { return FirstValue(items); }
    /// <summary>
    /// The forwarding body returns FirstValue's result without inspecting it. A null, a boxed bool
    /// or a list comes back exactly as FirstValue produced it, and no conversion to the type the
    /// caller expects happens here.
    /// </summary>
    protected virtual object ForwardFirstChild05(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild06(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild07(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild08(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild09(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object CreateRuNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// ReducePassFirst and its B, C and D variants are abstract. The FirstValue forwarding that the
    /// virtual ForwardFirstChild hooks carry does not apply to them, so every concrete subclass
    /// must give each one a body of its own.
    /// </summary>
    protected abstract object ReducePassFirst(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstB(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstC(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstD(IEnumerable<ParseItem> items);
    /// <summary>
    /// The items arrive as IEnumerable&lt;ParseItem&gt;, which may be produced lazily. An override
    /// that walks the sequence twice, for example with Count() followed by a foreach, enumerates it
    /// twice. Materialising it once with ToList() keeps both passes over the same elements.
    /// </summary>
    protected abstract object ReduceNodeList(IEnumerable<ParseItem> items);
    protected abstract object ReduceScriptNode(IEnumerable<ParseItem> items);
    /// <summary>
    /// These five hooks, ReduceRule39 to ReduceRule43, throw by default. Each is a separate member,
    /// so overriding ReduceRule41 alone leaves 39, 40, 42 and 43 still throwing for every input.
    /// </summary>
    protected virtual object ReduceRule39(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule40(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule41(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule42(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule43(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object CreateFrNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// Sitting between two throwing hooks does not tie this one to them. It still forwards
    /// FirstValue, and overriding CreateFrNode or CreateHcNode leaves its result as it was.
    /// </summary>
    protected virtual object ForwardFirstChild10(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object CreateHcNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object CreateNrNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// Despite the create wording, the default produces no value. A call that reaches this hook
    /// without an override ends in the exception from Unsupported, so code after the call never
    /// receives a return value from it.
    /// </summary>
    protected virtual object CreateExecuteAction(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object CreateCaNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// Like CollectScriptNodes, this hands the whole sequence to CollectList. The two bodies share
    /// nothing here, so overriding one leaves the other's result unchanged for the same items.
    /// </summary>
    protected virtual object CollectCaNodes(IEnumerable<ParseItem> items) { return CollectList(items); }
    protected virtual object CreateCfNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ForwardSecondChild03(IEnumerable<ParseItem> items) { return SecondValue(items); }
    /// <summary>
    /// Returns null without reading items, so a null, an empty or a ten-item sequence all give the
    /// same null. A caller test such as result is string s is false for it. Casting it to a
    /// reference type yields null, while unboxing it as int throws NullReferenceException.
    /// </summary>
    protected virtual object ReturnNull03(IEnumerable<ParseItem> items) { return null; }
    protected virtual object CreateYNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// These three hooks sit between null-returning and throwing defaults but are abstract
    /// themselves. An override is required even when the subclass means one of them to return null,
    /// and its absence is caught when the subclass is built, not when the hook is called.
    /// </summary>
    protected abstract object ReduceSmtpAddressItem(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullO(IEnumerable<ParseItem> items);
    protected abstract object ReduceSmptAccount(IEnumerable<ParseItem> items);
    /// <summary>
    /// Throws for every input, including an empty sequence. A subclass that needs this hook must
    /// override it without calling base.ReduceRule58, because that call would throw along the same
    /// path.
    /// </summary>
    protected virtual object ReduceRule58(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// BuildLimit, BuildLimitCount, BuildLimitOffset and BuildLimitAll are four independent
    /// abstract members. Giving one of them a body gives nothing to the others. None of their
    /// overrides can call base, because an abstract member has no base body to call.
    /// </summary>
    protected abstract object BuildLimit(IEnumerable<ParseItem> items);
    protected abstract object BuildLimitCount(IEnumerable<ParseItem> items);
    protected abstract object BuildLimitOffset(IEnumerable<ParseItem> items);
    protected abstract object BuildLimitAll(IEnumerable<ParseItem> items);
    protected abstract object BuildScriptList(IEnumerable<ParseItem> items);
    protected abstract object BuildStatement(IEnumerable<ParseItem> items);
    /// <summary>
    /// The default body changes neither the items nor any other object before it throws. After a
    /// failed call the items are as they were, apart from anything Unsupported itself does with
    /// them.
    /// </summary>
    protected virtual object AttachSqlStatement(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// ForwardFirstChild15 to ForwardFirstChild20 are six identical forwarding bodies in a row. The
    /// gap after 10 in the numbering hides no extra behaviour: ForwardFirstChild11 to
    /// ForwardFirstChild14 are declared further down this class with the same body.
    /// </summary>
    protected virtual object ForwardFirstChild15(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild16(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild17(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild18(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild19(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild20(IEnumerable<ParseItem> items) { return FirstValue(items); }
    /// <summary>
    /// Returns null regardless of items. (bool)ReturnNull06(x) therefore throws
    /// NullReferenceException when it unboxes, while (bool?)ReturnNull06(x) yields a null bool?.
    /// </summary>
    protected virtual object ReturnNull06(IEnumerable<ParseItem> items) { return null; }
    protected virtual object AttachRjToRh(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// The numbers in the ForwardFirstChild names do not follow declaration order: 80 and 81 come
    /// before 49, and 55 to 62 come before 50 to 54. Searching by full name, not by position, is
    /// the reliable way to find a given hook.
    /// </summary>
    protected virtual object ForwardFirstChild80(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild81(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild49(IEnumerable<ParseItem> items) { return FirstValue(items); }
    /// <summary>
    /// No forwarding hook calls a sibling. ForwardFirstChild55 does not reach ForwardFirstChild56
    /// or any other, so changing several of them means overriding each one separately.
    /// </summary>
    protected virtual object ForwardFirstChild55(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild56(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild57(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild58(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild59(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild60(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild61(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild62(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild50(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild51(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild52(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild53(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild54(IEnumerable<ParseItem> items) { return FirstValue(items); }
    /// <summary>
    /// ForwardFirstChild41 stands apart from 40 and 42, which are declared further down. Its body
    /// matches theirs, so moving it next to them changes nothing at run time.
    /// </summary>
    protected virtual object ForwardFirstChild41(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild64(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild63(IEnumerable<ParseItem> items) { return FirstValue(items); }
    /// <summary>
    /// ForwardFirstChild68 to ForwardFirstChild79 are twelve consecutive forwarding hooks. A
    /// subclass can seal one of them with sealed override, which stops further subclasses from
    /// changing that one while its neighbours stay open to override.
    /// </summary>
    protected virtual object ForwardFirstChild68(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild69(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild70(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild71(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild72(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild73(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild74(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild75(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild76(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild77(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild78(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild79(IEnumerable<ParseItem> items) { return FirstValue(items); }
    /// <summary>
    /// Because these hooks return object, an override may return a type different from FirstValue's
    /// result without any compile error. A caller that still casts to the earlier type then throws
    /// InvalidCastException at run time instead of failing to build.
    /// </summary>
    protected virtual object ForwardFirstChild21(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild22(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild23(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild24(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild25(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild26(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild27(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild28(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild29(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild30(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild33(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild34(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild35(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild36(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild37(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild38(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild39(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild40(IEnumerable<ParseItem> items) { return FirstValue(items); }
    /// <summary>
    /// ForwardFirstChild31 and 32 follow 40 here, not 30. An override can still reach the default
    /// as base.ForwardFirstChild31(items), which gives the same value as calling FirstValue on
    /// those items directly.
    /// </summary>
    protected virtual object ForwardFirstChild31(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild32(IEnumerable<ParseItem> items) { return FirstValue(items); }
    /// <summary>
    /// ForwardFirstChild42 to 48 share the forwarding body. A subclass that only needs to log or
    /// check a result can override one, call the base body and return its value, and the value the
    /// caller sees then stays the same.
    /// </summary>
    protected virtual object ForwardFirstChild42(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild43(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild44(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild45(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild46(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild47(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild48(IEnumerable<ParseItem> items) { return FirstValue(items); }
    /// <summary>
    /// ForwardFirstChild65 to 67 close this run of forwarding hooks. The throwing hooks that follow
    /// do not fall back to any of them, so a throwing hook that should forward needs an override
    /// that does so itself.
    /// </summary>
    protected virtual object ForwardFirstChild65(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild66(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild67(IEnumerable<ParseItem> items) { return FirstValue(items); }
    /// <summary>
    /// ReduceRule135 to ReduceRule141 are seven throwing defaults with one body. The exception
    /// leaves the hook at once and unwinds through the caller, so anything the caller half-built
    /// for that call is dropped unless it catches the exception.
    /// </summary>
    protected virtual object ReduceRule135(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule136(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule137(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule138(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule139(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule140(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule141(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// BuildJoin breaks the run of throwing hooks and, unlike them, is abstract. A subclass that
    /// overrides only the throwing hooks it needs still has to write BuildJoin.
    /// </summary>
    protected abstract object BuildJoin(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule143 to ReduceRule154 are twelve more throwing defaults. The number in each name is
    /// only part of the identifier; no body reads it, so the numbers carry no behaviour.
    /// </summary>
    protected virtual object ReduceRule143(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule144(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule145(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule146(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule147(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule148(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule149(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule150(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule151(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule152(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule153(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule154(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildAliasedSelect(IEnumerable<ParseItem> items);
    protected abstract object BuildSelectWrapper(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReturnLiteralText2 is declared before ReturnLiteralText1. Neither has a body here, so the
    /// text or object they return is set only by the override.
    /// </summary>
    protected abstract object ReturnLiteralText2(IEnumerable<ParseItem> items);
    protected abstract object ReturnLiteralText1(IEnumerable<ParseItem> items);
    protected abstract object BuildFullSelect(IEnumerable<ParseItem> items);
    protected abstract object BuildSelectFromSource(IEnumerable<ParseItem> items);
    protected abstract object BuildSelectWithFilter(IEnumerable<ParseItem> items);
    protected abstract object BuildSelectWithSource(IEnumerable<ParseItem> items);
    protected abstract object BuildSelectWithSet(IEnumerable<ParseItem> items);
    protected abstract object BuildVariableStatement(IEnumerable<ParseItem> items);
    protected abstract object BuildStatementWithOptions(IEnumerable<ParseItem> items);
    protected abstract object BuildBlockStatement(IEnumerable<ParseItem> items);
    protected abstract object BuildStatement2(IEnumerable<ParseItem> items);
    /// <summary>
    /// The six ReduceStatementCast hooks, A to F, are separate abstract members with one signature.
    /// A subclass can route several of them to one private helper, but it must still declare each
    /// with override under its own name.
    /// </summary>
    protected abstract object ReduceStatementCastA(IEnumerable<ParseItem> items);
    protected abstract object ReduceStatementCastB(IEnumerable<ParseItem> items);
    protected abstract object ReduceStatementCastC(IEnumerable<ParseItem> items);
    protected abstract object ReduceStatementCastD(IEnumerable<ParseItem> items);
    protected abstract object ReduceStatementCastE(IEnumerable<ParseItem> items);
    protected abstract object ReduceStatementCastF(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule174 throws for any items and is surrounded by abstract hooks. Overriding
    /// BuildNamedTable or BuildNamedTableWithColumn does not give it a body.
    /// </summary>
    protected virtual object ReduceRule174(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildNamedTable(IEnumerable<ParseItem> items);
    protected abstract object BuildNamedTableWithColumn(IEnumerable<ParseItem> items);
    protected virtual object ReduceRule177(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule178(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object CreateRmNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// ReturnNull04 never touches items, so even a null items argument gives null rather than an
    /// exception.
    /// </summary>
    protected virtual object ReturnNull04(IEnumerable<ParseItem> items) { return null; }
    protected abstract object BuildReferenceSequence(IEnumerable<ParseItem> items);
    protected abstract object BuildReference(IEnumerable<ParseItem> items);
    protected abstract object BuildNameFromString(IEnumerable<ParseItem> items);
    protected abstract object BuildColumnList(IEnumerable<ParseItem> items);
    protected abstract object BuildColumnRef(IEnumerable<ParseItem> items);
    protected abstract object BuildParenthesized(IEnumerable<ParseItem> items);
    protected abstract object BuildParenthesizedAlt(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullF(IEnumerable<ParseItem> items);
    protected abstract object BuildColumn(IEnumerable<ParseItem> items);
    protected abstract object BuildColumnWithKey(IEnumerable<ParseItem> items);
    /// <summary>
    /// BuildUnsupported is abstract and is not the Unsupported helper that the throwing hooks call.
    /// Overriding it does not change what those hooks throw.
    /// </summary>
    protected abstract object BuildUnsupported(IEnumerable<ParseItem> items);
    protected abstract object BuildNamedColumn(IEnumerable<ParseItem> items);
    protected virtual object CreatePmNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// Each call boxes a new bool, so two results of ReturnTrue03 are equal by Equals and by
    /// unboxing, but they are different references. object == between two of them is false. Compare
    /// with (bool)result, Equals or result is true instead.
    /// </summary>
    protected virtual object ReturnTrue03(IEnumerable<ParseItem> items) { return true; }
    /// <summary>
    /// Returns a boxed false. A caller that tests result is bool b &amp;&amp; b treats it as false.
    /// A caller that tests result != null treats it as present, because a boxed false is a non-null
    /// object.
    /// </summary>
    protected virtual object ReturnFalse03(IEnumerable<ParseItem> items) { return false; }
    protected abstract object BuildSourceList2(IEnumerable<ParseItem> items);
    protected abstract object BuildSourceWrapper(IEnumerable<ParseItem> items);
    protected abstract object BuildSourceTerm(IEnumerable<ParseItem> items);
    protected abstract object BuildLookupTextOne(IEnumerable<ParseItem> items);
    protected abstract object BuildLookupTextTwo(IEnumerable<ParseItem> items);
    protected abstract object BuildEmptyString(IEnumerable<ParseItem> items);
    protected abstract object BuildTableOptions(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReturnNullNode, ReturnTrue, ReturnFalse, ReturnFirstNode and ReturnNull have no body here,
    /// unlike ReturnTrue01 to ReturnTrue04 and the numbered ReturnNull hooks. The constant their
    /// names suggest is whatever the subclass chooses to return.
    /// </summary>
    protected abstract object ReturnNullNode(IEnumerable<ParseItem> items);
    protected abstract object ReturnTrue(IEnumerable<ParseItem> items);
    protected abstract object ReturnFalse(IEnumerable<ParseItem> items);
    protected abstract object ReturnFirstNode(IEnumerable<ParseItem> items);
    protected abstract object ReturnNull(IEnumerable<ParseItem> items);
    protected virtual object CreateSiNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object CreateSgNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// ForwardSecondChild04 returns SecondValue exactly as ForwardSecondChild01 does. Its position
    /// among throwing hooks gives it no connection to them.
    /// </summary>
    protected virtual object ForwardSecondChild04(IEnumerable<ParseItem> items) { return SecondValue(items); }
    protected virtual object CreateEmptyRc(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// CollectScriptNodes, CollectCaNodes, CollectQxNodes and CollectStrategies are the four hooks
    /// here whose body returns CollectList. Each can be overridden without changing the other
    /// three.
    /// </summary>
    protected virtual object CollectQxNodes(IEnumerable<ParseItem> items) { return CollectList(items); }
    protected virtual object CreateRcFromQx(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ForwardFirstChild13(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ForwardFirstChild14(IEnumerable<ParseItem> items) { return FirstValue(items); }
    /// <summary>
    /// CreateQzZero to CreateQzThree and CreateQyZero and CreateQyOne all throw by default and take
    /// the same items argument. The words in their names make no difference to their bodies, which
    /// are identical.
    /// </summary>
    protected virtual object CreateQzTwo(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object CreateQzZero(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object CreateQzOne(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object CreateQzThree(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object CreateQyZero(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object CreateQyOne(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object ReduceItemList(IEnumerable<ParseItem> items);
    protected abstract object ReduceItemWrap(IEnumerable<ParseItem> items);
    /// <summary>
    /// No default here forwards a third value, so an override that reads the third item does the
    /// indexing itself. For example, items.ElementAt(2) is zero-based and throws
    /// ArgumentOutOfRangeException when fewer than three items exist.
    /// </summary>
    protected abstract object ReturnThirdValue(IEnumerable<ParseItem> items);
    protected abstract object BuildMappedSource(IEnumerable<ParseItem> items);
    protected abstract object BuildSource(IEnumerable<ParseItem> items);
    protected abstract object BuildRefs(IEnumerable<ParseItem> items);
    protected abstract object BuildRefList(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReturnSecondValue is abstract, while the ForwardSecondChild hooks default to SecondValue.
    /// Its result is therefore whatever the override builds, not necessarily what SecondValue would
    /// give for the same items.
    /// </summary>
    protected abstract object ReturnSecondValue(IEnumerable<ParseItem> items);
    protected abstract object BuildSourceList(IEnumerable<ParseItem> items);
    protected abstract object BuildSourceFromFirst(IEnumerable<ParseItem> items);
    /// <summary>
    /// GetConstant02 and GetConstant01 yield no constant by default: they throw, as do
    /// GetConstant03 and GetConstant04 further down. Each needs an override before it returns any
    /// value.
    /// </summary>
    protected virtual object GetConstant02(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object GetConstant01(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildColumnRef2(IEnumerable<ParseItem> items);
    protected abstract object BuildNamedRef(IEnumerable<ParseItem> items);
    protected abstract object BuildRef(IEnumerable<ParseItem> items);
    protected abstract object ReduceRange(IEnumerable<ParseItem> items);
    protected abstract object ReduceCondition(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstE(IEnumerable<ParseItem> items);
    protected abstract object ReduceTrueB(IEnumerable<ParseItem> items);
    protected abstract object ReduceFalseB(IEnumerable<ParseItem> items);
    protected abstract object ReducePassSecondE(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullB(IEnumerable<ParseItem> items);
    /// <summary>
    /// The ReduceUnsupported hooks A to E throw only when called. ReduceNull, declared among them,
    /// is abstract and has no throwing fallback, so leaving it out of a subclass shows up when
    /// building instead of at run time.
    /// </summary>
    protected virtual object ReduceUnsupportedE(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object ReduceNull(IEnumerable<ParseItem> items);
    protected virtual object ReduceUnsupportedD(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceUnsupportedC(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceUnsupportedA(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceUnsupportedB(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// GetTables, GetColumns, GetRoutines and GetStatements throw rather than returning an empty
    /// collection. A caller that wants an empty result for them has to get it from an override,
    /// because this body produces no value.
    /// </summary>
    protected virtual object CreateAjNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object GetTables(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object GetColumns(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object GetRoutines(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object GetStatements(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// ThrowNotSupported03, 02 and 01 have the same body as every other throwing hook here.
    /// Whatever exception type results comes from Unsupported, not from anything constructed in
    /// these bodies.
    /// </summary>
    protected virtual object ThrowNotSupported03(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ThrowNotSupported02(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ThrowNotSupported01(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// PassthroughSecondTwo and the group hooks after it have no default. An override that returns
    /// null for an absent group and one that returns an empty object give callers two different
    /// cases to tell apart.
    /// </summary>
    protected abstract object PassthroughSecondTwo(IEnumerable<ParseItem> items);
    protected abstract object BuildEmptyGroup(IEnumerable<ParseItem> items);
    protected abstract object BuildGroupList(IEnumerable<ParseItem> items);
    protected abstract object BuildGroupWrap(IEnumerable<ParseItem> items);
    protected abstract object BuildGroupWithTag(IEnumerable<ParseItem> items);
    protected virtual object CreateAwNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object GetConstant03(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object GetConstant04(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// ForwardSecondChild02 and ReturnNull02 are neighbours but independent. The first returns
    /// SecondValue of the items; the second returns null without consulting them at all.
    /// </summary>
    protected virtual object ForwardSecondChild02(IEnumerable<ParseItem> items) { return SecondValue(items); }
    protected virtual object ReturnNull02(IEnumerable<ParseItem> items) { return null; }
    protected abstract object BuildVariable(IEnumerable<ParseItem> items);
    protected abstract object BuildIdentifier(IEnumerable<ParseItem> items);
    /// <summary>
    /// Since each call allocates a new box, values from ReturnTrue02 and ReturnFalse02 can only be
    /// told apart by value. Patterns such as result is true or a switch on true and false match on
    /// the value and work with them.
    /// </summary>
    protected virtual object ReturnTrue02(IEnumerable<ParseItem> items) { return true; }
    protected virtual object ReturnFalse02(IEnumerable<ParseItem> items) { return false; }
    protected abstract object BuildColumnFlag(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullColumn(IEnumerable<ParseItem> items);
    protected abstract object BuildColumnName(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule275 and ReduceRule276 throw for any items. They are the only virtual hooks between
    /// the column hooks above and the statement hooks below.
    /// </summary>
    protected virtual object ReduceRule275(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule276(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildStatementList(IEnumerable<ParseItem> items);
    protected abstract object BuildBlock(IEnumerable<ParseItem> items);
    protected abstract object BuildClause(IEnumerable<ParseItem> items);
    protected abstract object BuildPassthroughStatement(IEnumerable<ParseItem> items);
    protected abstract object BuildEmptyParameters(IEnumerable<ParseItem> items);
    protected abstract object BuildNullStatement(IEnumerable<ParseItem> items);
    protected abstract object BuildAssignment(IEnumerable<ParseItem> items);
    protected abstract object BuildKeyedClause(IEnumerable<ParseItem> items);
    /// <summary>
    /// PassthroughSecond and PassthroughFirst are abstract even though the ForwardSecondChild and
    /// ForwardFirstChild hooks offer that behaviour by default. Their results are whatever the
    /// subclass writes, not automatically SecondValue or FirstValue.
    /// </summary>
    protected abstract object PassthroughSecond(IEnumerable<ParseItem> items);
    protected abstract object PassthroughFirst(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstF(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstG(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstH(IEnumerable<ParseItem> items);
    /// <summary>
    /// CreateKmNode throws, while the ReturnNull01 just below returns null for the same input. A
    /// call to one and a call to the other with identical items end differently: one with an
    /// exception, the other with a value.
    /// </summary>
    protected virtual object CreateKmNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReturnNull01(IEnumerable<ParseItem> items) { return null; }
    protected abstract object BuildOptions(IEnumerable<ParseItem> items);
    protected abstract object BuildOptionsFrom(IEnumerable<ParseItem> items);
    /// <summary>
    /// ForwardFirstChild11 returns FirstValue like its siblings, and CreateNnNode next to it
    /// throws. They stand side by side but do not interact.
    /// </summary>
    protected virtual object ForwardFirstChild11(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object CreateNnNode(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildMerge(IEnumerable<ParseItem> items);
    protected abstract object BuildMergeWithoutFlag(IEnumerable<ParseItem> items);
    protected abstract object BuildMergeWithFlag(IEnumerable<ParseItem> items);
    protected abstract object BuildValueList(IEnumerable<ParseItem> items);
    protected abstract object BuildValueListFromSource(IEnumerable<ParseItem> items);
    protected abstract object ReduceKeywordFourth(IEnumerable<ParseItem> items);
    protected abstract object ReduceKeywordSecond(IEnumerable<ParseItem> items);
    protected abstract object ReduceKeywordThird(IEnumerable<ParseItem> items);
    protected abstract object ReduceKeywordFifth(IEnumerable<ParseItem> items);
    protected abstract object ReduceKeywordSixth(IEnumerable<ParseItem> items);
    /// <summary>
    /// Callers can tell an override that returns string.Empty from one that returns null.
    /// string.IsNullOrEmpty treats both alike, but result is string succeeds only for the empty
    /// string.
    /// </summary>
    protected abstract object ReduceEmptyString(IEnumerable<ParseItem> items);
    /// <summary>
    /// The inner, left, right and full join hooks are four separate abstract members. There is no
    /// shared join default, so each override alone decides what its kind of join yields.
    /// </summary>
    protected abstract object BuildInnerJoin(IEnumerable<ParseItem> items);
    protected abstract object BuildLeftJoin(IEnumerable<ParseItem> items);
    protected abstract object BuildRightJoin(IEnumerable<ParseItem> items);
    protected abstract object BuildFullJoin(IEnumerable<ParseItem> items);
    protected abstract object BuildWhere(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullWhere(IEnumerable<ParseItem> items);
    protected abstract object BuildOrderFlag(IEnumerable<ParseItem> items);
    protected abstract object BuildFlagTrue(IEnumerable<ParseItem> items);
    protected abstract object BuildFlagFalse(IEnumerable<ParseItem> items);
    protected abstract object ReturnThirdNode(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullGroup(IEnumerable<ParseItem> items);
    protected abstract object BuildItemList(IEnumerable<ParseItem> items);
    protected abstract object BuildItemWrapper(IEnumerable<ParseItem> items);
    protected abstract object BuildItem(IEnumerable<ParseItem> items);
    protected abstract object ReturnFirstText(IEnumerable<ParseItem> items);
    protected abstract object ReturnFirstToken(IEnumerable<ParseItem> items);
    protected abstract object ReturnEmptyString(IEnumerable<ParseItem> items);
    protected abstract object BuildGroupBy(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullLimit(IEnumerable<ParseItem> items);
    /// <summary>
    /// The Forward hooks from ForwardFilterB onward are abstract, unlike the ForwardFirstChild and
    /// ForwardSecondChild hooks. They forward nothing until a subclass writes a body for each.
    /// </summary>
    protected abstract object BuildAndChain(IEnumerable<ParseItem> items);
    protected abstract object ForwardFilterB(IEnumerable<ParseItem> items);
    protected abstract object ForwardFilterC(IEnumerable<ParseItem> items);
    protected abstract object ForwardPredicate(IEnumerable<ParseItem> items);
    protected abstract object ForwardPredicateAlt(IEnumerable<ParseItem> items);
    protected abstract object ForwardPredicateThird(IEnumerable<ParseItem> items);
    protected abstract object ForwardPredicateFourth(IEnumerable<ParseItem> items);
    protected abstract object ForwardPredicateFifth(IEnumerable<ParseItem> items);
    protected abstract object ForwardPredicateSixth(IEnumerable<ParseItem> items);
    protected abstract object CreateScriptCommandWithFlag(IEnumerable<ParseItem> items);
    protected abstract object ForwardPredicateWrappedSecond(IEnumerable<ParseItem> items);
    protected abstract object ForwardPredicateWrappedThird(IEnumerable<ParseItem> items);
    protected abstract object ForwardPredicateWrapped(IEnumerable<ParseItem> items);
    protected abstract object ForwardPredicateEight(IEnumerable<ParseItem> items);
    protected abstract object ForwardPredicateNine(IEnumerable<ParseItem> items);
    protected abstract object ForwardPredicateSeven(IEnumerable<ParseItem> items);
    protected abstract object ForwardCompareNode(IEnumerable<ParseItem> items);
    protected abstract object ForwardCompareExtended(IEnumerable<ParseItem> items);
    protected abstract object ForwardNegatedCompare(IEnumerable<ParseItem> items);
    protected abstract object ForwardJoinOn(IEnumerable<ParseItem> items);
    protected abstract object ForwardJoinOnSelect(IEnumerable<ParseItem> items);
    protected abstract object ForwardInCheck(IEnumerable<ParseItem> items);
    protected abstract object ForwardExistsCheck(IEnumerable<ParseItem> items);
    protected abstract object ForwardFilterA(IEnumerable<ParseItem> items);
    protected abstract object CreateScriptCommandDefault(IEnumerable<ParseItem> items);
    /// <summary>
    /// The ordinal words in the CreateExpressionWithAlias names appear out of order here and
    /// continue with the CreateExpressionWithAlias group further down. Each is its own abstract
    /// member, and none depends on another's position.
    /// </summary>
    protected abstract object CreateExpressionWithAliasCopy(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionWithAliasThird(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionWithAliasEleventh(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionWithAliasTenth(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionWithAliasSeventh(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionWithAliasNinth(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionWithAliasThirteenth(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionFromNodeCopy(IEnumerable<ParseItem> items);
    /// <summary>
    /// The CreateTermWithAlias names are split the same way, with the remaining ordinals further
    /// down. An override for Nineteenth, say, gives nothing to Eighteenth or Seventeenth.
    /// </summary>
    protected abstract object CreateTermWithAliasSecond(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasFifth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasNineteenth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasSixteenth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasEighteenth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasNinth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasTenth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasThirteenth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasFourteenth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasThird(IEnumerable<ParseItem> items);
    protected abstract object CreateTermFromColumnUnqualified(IEnumerable<ParseItem> items);
    protected abstract object CreateColumnReferenceCopy(IEnumerable<ParseItem> items);
    protected abstract object CreateColumnReferenceThird(IEnumerable<ParseItem> items);
    protected abstract object CreateColumnReferenceFifth(IEnumerable<ParseItem> items);
    protected abstract object CreateProjection(IEnumerable<ParseItem> items);
    protected abstract object BuildAndFilter(IEnumerable<ParseItem> items);
    protected abstract object BuildOrFilter(IEnumerable<ParseItem> items);
    protected abstract object BuildFilter(IEnumerable<ParseItem> items);
    protected abstract object ReturnTrueValue(IEnumerable<ParseItem> items);
    protected abstract object ReturnFalseValue(IEnumerable<ParseItem> items);
    /// <summary>
    /// Many BuildPredicate and Build hooks here mirror a Forward hook above by name, such as
    /// BuildCompareNode and ForwardCompareNode. No body links them, so overriding one leaves the
    /// other as the subclass wrote it.
    /// </summary>
    protected abstract object BuildPredicate(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicateAlt(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicateThird(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicateFourth(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicateFifth(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicateSixth(IEnumerable<ParseItem> items);
    protected abstract object CreateScriptCommand(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicateWrappedSecond(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicateWrappedThird(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicateWrapped(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicateEight(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicateNine(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicateSeven(IEnumerable<ParseItem> items);
    protected abstract object BuildCompareNode(IEnumerable<ParseItem> items);
    protected abstract object BuildCompareExtended(IEnumerable<ParseItem> items);
    protected abstract object BuildNegatedCompare(IEnumerable<ParseItem> items);
    protected abstract object BuildJoinOn(IEnumerable<ParseItem> items);
    protected abstract object BuildJoinOnSelect(IEnumerable<ParseItem> items);
    protected abstract object BuildInCheck(IEnumerable<ParseItem> items);
    protected abstract object BuildExistsCheck(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicateNodeArg(IEnumerable<ParseItem> items);
    protected abstract object CreateScriptCommandWithoutText(IEnumerable<ParseItem> items);
    /// <summary>
    /// The result of ReducePairNullable is an object, so a nullable value an override returns is
    /// boxed by its underlying type. A null int? becomes a null reference, and 7 held in an int?
    /// becomes a boxed int, never a boxed int?.
    /// </summary>
    protected abstract object ReduceTriple(IEnumerable<ParseItem> items);
    protected abstract object ReducePairNullable(IEnumerable<ParseItem> items);
    protected abstract object CreateScriptNodeList(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionList(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionWithAlias(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionWithAliasSecond(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionWithAliasSixth(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionWithAliasFifth(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionWithAliasFourth(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionWithAliasEighth(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionWithAliasTwelfth(IEnumerable<ParseItem> items);
    protected abstract object CreateExpressionFromNode(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAlias(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasFourth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasFifteenth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasSixth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasSeventeenth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasSeventh(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasEighth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasEleventh(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasTwelfth(IEnumerable<ParseItem> items);
    protected abstract object CreateTermWithAliasCopy(IEnumerable<ParseItem> items);
    protected abstract object CreateTermFromColumn(IEnumerable<ParseItem> items);
    protected abstract object CreateColumnReference(IEnumerable<ParseItem> items);
    protected abstract object CreateColumnReferenceSecond(IEnumerable<ParseItem> items);
    protected abstract object CreateColumnReferenceFourth(IEnumerable<ParseItem> items);
    protected abstract object CreateColumnReferenceWithAlias(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule428, 429 and 430 are three throwing defaults placed among abstract hooks.
    /// Overriding the nearby CreateColumnReference hooks does not give them a body.
    /// </summary>
    protected virtual object ReduceRule428(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule429(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule430(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildJoinDefault(IEnumerable<ParseItem> items);
    protected abstract object BuildJoinFirst(IEnumerable<ParseItem> items);
    protected abstract object BuildJoinSecond(IEnumerable<ParseItem> items);
    protected abstract object BuildNullJoin(IEnumerable<ParseItem> items);
    protected abstract object BuildSource2(IEnumerable<ParseItem> items);
    protected abstract object BuildNullRef(IEnumerable<ParseItem> items);
    protected abstract object CreateFromClause(IEnumerable<ParseItem> items);
    protected abstract object CreateJoinClause(IEnumerable<ParseItem> items);
    protected abstract object PassThroughFirst(IEnumerable<ParseItem> items);
    protected abstract object PassThroughFirstCopy(IEnumerable<ParseItem> items);
    protected abstract object CreatePredicate(IEnumerable<ParseItem> items);
    protected abstract object PassThroughFirstSecond(IEnumerable<ParseItem> items);
    protected abstract object CreateTableSource(IEnumerable<ParseItem> items);
    protected abstract object PassThroughFirstThird(IEnumerable<ParseItem> items);
    protected abstract object CreateProjectionFromItem(IEnumerable<ParseItem> items);
    protected abstract object CreateSelectItem(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReturnNothing has no body here, and the same holds for ReturnNothingCopy and
    /// ReturnNothingSecond. With return type object, no override can be void: each must return
    /// something, null included, on every path.
    /// </summary>
    protected abstract object ReturnNothing(IEnumerable<ParseItem> items);
    protected abstract object CreateSelectItemCopy(IEnumerable<ParseItem> items);
    protected abstract object ReturnNothingCopy(IEnumerable<ParseItem> items);
    protected abstract object ReturnSecondNode(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullHaving(IEnumerable<ParseItem> items);
    protected abstract object ReturnAllRowsMessage(IEnumerable<ParseItem> items);
    protected abstract object ReturnPreviousRowsMessage(IEnumerable<ParseItem> items);
    protected abstract object BuildReferenceAlt(IEnumerable<ParseItem> items);
    protected abstract object PassThroughFirst2(IEnumerable<ParseItem> items);
    protected abstract object BuildAliasedItem(IEnumerable<ParseItem> items);
    protected abstract object ReturnSecondItem(IEnumerable<ParseItem> items);
    protected abstract object CreateRowLimit(IEnumerable<ParseItem> items);
    protected abstract object CreateRowLimitPreviousRows(IEnumerable<ParseItem> items);
    protected abstract object CreateRowLimitAllRows(IEnumerable<ParseItem> items);
    protected abstract object ReturnNothingSecond(IEnumerable<ParseItem> items);
    protected abstract object ReturnRowsScope(IEnumerable<ParseItem> items);
    protected abstract object ReturnRangeScope(IEnumerable<ParseItem> items);
    protected abstract object PassThroughFirstFourth(IEnumerable<ParseItem> items);
    protected abstract object PassThroughFirstFifth(IEnumerable<ParseItem> items);
    /// <summary>
    /// The three offset hooks are independent abstract members. An override that converts a count
    /// from text should expect negative or out-of-range counts to reach it unless the text was
    /// checked earlier.
    /// </summary>
    protected abstract object CreateOffsetUnbounded(IEnumerable<ParseItem> items);
    protected abstract object CreateOffsetWithCount(IEnumerable<ParseItem> items);
    protected abstract object CreateOffsetAll(IEnumerable<ParseItem> items);
    protected abstract object CreateRange(IEnumerable<ParseItem> items);
    protected abstract object CreateWindow(IEnumerable<ParseItem> items);
    protected abstract object CreateWildcard(IEnumerable<ParseItem> items);
    protected abstract object CreateParameter(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReturnValueFirst to ReturnValueFourth are four abstract hooks. If an override picks an item
    /// at a fixed position, ElementAt counts from zero, so the fourth item is ElementAt(3).
    /// </summary>
    protected abstract object ReturnValueFirst(IEnumerable<ParseItem> items);
    protected abstract object ReturnValueSecond(IEnumerable<ParseItem> items);
    protected abstract object ReturnValueThird(IEnumerable<ParseItem> items);
    protected abstract object ReturnValueFourth(IEnumerable<ParseItem> items);
    protected abstract object CreateGrouping(IEnumerable<ParseItem> items);
    protected abstract object CreateGroupingSingle(IEnumerable<ParseItem> items);
    protected abstract object CreateGroupingPaired(IEnumerable<ParseItem> items);
    protected abstract object CreateGroupingFromList(IEnumerable<ParseItem> items);
    protected abstract object CreateGroupingFromListReversed(IEnumerable<ParseItem> items);
    protected abstract object CreateGroupingPairsFromList(IEnumerable<ParseItem> items);
    protected abstract object PassThroughFirstSixth(IEnumerable<ParseItem> items);
    protected abstract object BuildEmpty(IEnumerable<ParseItem> items);
    protected abstract object BuildQueryAppend(IEnumerable<ParseItem> items);
    protected abstract object BuildQuery(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicate2(IEnumerable<ParseItem> items);
    protected abstract object BuildPredicateReversed(IEnumerable<ParseItem> items);
    protected abstract object Unwrap(IEnumerable<ParseItem> items);
    protected abstract object BuildNothing(IEnumerable<ParseItem> items);
    protected abstract object BuildTableSource(IEnumerable<ParseItem> items);
    protected abstract object BuildAliasedTableSource(IEnumerable<ParseItem> items);
    protected abstract object BuildSimpleFunctionCall(IEnumerable<ParseItem> items);
    protected abstract object BuildFunctionCall(IEnumerable<ParseItem> items);
    protected abstract object BuildFunctionCallWithArgs(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule496 to ReduceRule500 are five throwing defaults. They sit just before the
    /// conditional aggregate hooks, which are abstract and so always get a body from the subclass.
    /// </summary>
    protected virtual object ReduceRule496(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule497(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule498(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule499(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule500(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildIif(IEnumerable<ParseItem> items);
    protected abstract object BuildSumIf(IEnumerable<ParseItem> items);
    protected abstract object BuildMaxIf(IEnumerable<ParseItem> items);
    protected abstract object BuildMinIf(IEnumerable<ParseItem> items);
    protected abstract object BuildCountIf(IEnumerable<ParseItem> items);
    protected abstract object BuildAvgIf(IEnumerable<ParseItem> items);
    protected abstract object ReadValue(IEnumerable<ParseItem> items);
    protected abstract object Passthrough(IEnumerable<ParseItem> items);
    protected abstract object BuildEmptyText(IEnumerable<ParseItem> items);
    protected abstract object BuildCreateStatement(IEnumerable<ParseItem> items);
    protected abstract object BuildNullNode(IEnumerable<ParseItem> items);
    protected abstract object BuildSelectionList(IEnumerable<ParseItem> items);
    protected abstract object BuildColumnList2(IEnumerable<ParseItem> items);
    protected abstract object BuildEmptyColumnList(IEnumerable<ParseItem> items);
    protected abstract object BuildDistinctSelection(IEnumerable<ParseItem> items);
    protected abstract object BuildSelection(IEnumerable<ParseItem> items);
    protected abstract object BuildOrderBy(IEnumerable<ParseItem> items);
    protected abstract object BuildOrderItem(IEnumerable<ParseItem> items);
    protected abstract object BuildNullSelection(IEnumerable<ParseItem> items);
    protected abstract object BuildColumnAssign(IEnumerable<ParseItem> items);
    protected abstract object BuildColumnAssignMulti(IEnumerable<ParseItem> items);
    protected abstract object PassThroughSecond(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullE(IEnumerable<ParseItem> items);
    protected abstract object BuildValueAssign(IEnumerable<ParseItem> items);
    protected abstract object BuildUpsert(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule526 throws for any items and is the only virtual hook among the upsert and insert
    /// builders around it.
    /// </summary>
    protected virtual object ReduceRule526(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildUpdateSetClause(IEnumerable<ParseItem> items);
    protected abstract object BuildInsertStatement(IEnumerable<ParseItem> items);
    protected abstract object BuildStatementFromSecond(IEnumerable<ParseItem> items);
    protected abstract object BuildStatementFromFirst(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule531 to ReduceRule541 are eleven throwing defaults. Each passes its own items to
    /// Unsupported, so the thrown object can differ between calls even though the bodies match.
    /// </summary>
    protected virtual object ReduceRule531(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule532(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule533(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule534(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule535(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule536(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule537(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule538(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule539(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule540(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule541(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildMergeOn(IEnumerable<ParseItem> items);
    protected abstract object BuildUpdateStatement(IEnumerable<ParseItem> items);
    protected abstract object BuildFromItemWithAlias(IEnumerable<ParseItem> items);
    protected abstract object BuildFromItemNoAlias(IEnumerable<ParseItem> items);
    protected abstract object BuildMergeStatement(IEnumerable<ParseItem> items);
    protected abstract object BuildColumnDef(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullA(IEnumerable<ParseItem> items);
    protected abstract object BuildPath(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullB(IEnumerable<ParseItem> items);
    protected abstract object BuildConstraint(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullC(IEnumerable<ParseItem> items);
    protected abstract object BuildIndexDef(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullD(IEnumerable<ParseItem> items);
    protected abstract object BuildCheck(IEnumerable<ParseItem> items);
    protected abstract object BuildEmptyNode(IEnumerable<ParseItem> items);
    protected abstract object BuildTableStatement(IEnumerable<ParseItem> items);
    /// <summary>
    /// The Kind hooks and Mode hooks come in matching names, such as BuildUpdateAllKind and
    /// BuildUpdateAllMode, yet they are unrelated members. Overriding one of a pair gives no body
    /// to the other.
    /// </summary>
    protected abstract object BuildDeleteInsertKind(IEnumerable<ParseItem> items);
    protected abstract object BuildTruncateInsertKind(IEnumerable<ParseItem> items);
    protected abstract object BuildUpdateHistoryKind(IEnumerable<ParseItem> items);
    protected abstract object BuildUpdateAllKind(IEnumerable<ParseItem> items);
    protected abstract object BuildMergeAllKind(IEnumerable<ParseItem> items);
    protected abstract object BuildUpdateMode(IEnumerable<ParseItem> items);
    protected abstract object BuildMergeMode(IEnumerable<ParseItem> items);
    protected abstract object BuildInsertMode(IEnumerable<ParseItem> items);
    protected abstract object BuildDeleteInsertMode(IEnumerable<ParseItem> items);
    protected abstract object BuildTruncateInsertMode(IEnumerable<ParseItem> items);
    protected abstract object BuildUpdateHistoryMode(IEnumerable<ParseItem> items);
    protected abstract object BuildUpdateAllMode(IEnumerable<ParseItem> items);
    protected abstract object BuildMergeAllMode(IEnumerable<ParseItem> items);
    protected abstract object BuildLookupText(IEnumerable<ParseItem> items);
    protected abstract object BuildEmptyMode(IEnumerable<ParseItem> items);
    protected abstract object BuildTableDefinition(IEnumerable<ParseItem> items);
    protected abstract object BuildNodesFromSource(IEnumerable<ParseItem> items);
    protected abstract object BuildEmptyNodes(IEnumerable<ParseItem> items);
    protected abstract object BuildTableFromSource(IEnumerable<ParseItem> items);
    protected abstract object BuildEmptyTable(IEnumerable<ParseItem> items);
    protected abstract object BuildGroup(IEnumerable<ParseItem> items);
    protected abstract object BuildGroupWithFlag(IEnumerable<ParseItem> items);
    protected abstract object BuildNullTable(IEnumerable<ParseItem> items);
    /// <summary>
    /// The option builders have no default, so an override that returns a shared, mutable options
    /// object from several hooks hands the same instance to every caller that receives it.
    /// </summary>
    protected abstract object BuildOptionsWithSource(IEnumerable<ParseItem> items);
    protected abstract object BuildEmptyOptions(IEnumerable<ParseItem> items);
    protected abstract object BuildOptionsTwoWithSource(IEnumerable<ParseItem> items);
    protected abstract object BuildOptionsTwo(IEnumerable<ParseItem> items);
    protected abstract object BuildOptionsWithTargetKind(IEnumerable<ParseItem> items);
    protected abstract object BuildOptionsOne(IEnumerable<ParseItem> items);
    protected abstract object BuildOptionsThreeWithSource(IEnumerable<ParseItem> items);
    protected abstract object BuildOptionsThree(IEnumerable<ParseItem> items);
    protected abstract object BuildOptionsThreeFalse(IEnumerable<ParseItem> items);
    protected abstract object BuildNullTag(IEnumerable<ParseItem> items);
    protected abstract object BuildNullModifier(IEnumerable<ParseItem> items);
    protected abstract object BuildStrategyWrapper(IEnumerable<ParseItem> items);
    protected abstract object BuildStrategy(IEnumerable<ParseItem> items);
    protected abstract object BuildKeyword(IEnumerable<ParseItem> items);
    protected abstract object Passthrough2(IEnumerable<ParseItem> items);
    protected abstract object PassthroughSecond2(IEnumerable<ParseItem> items);
    protected abstract object BuildPairs(IEnumerable<ParseItem> items);
    protected abstract object BuildWrapper(IEnumerable<ParseItem> items);
    protected abstract object BuildPairWithKind(IEnumerable<ParseItem> items);
    protected abstract object BuildPair(IEnumerable<ParseItem> items);
    protected abstract object BuildSourceWithJoins(IEnumerable<ParseItem> items);
    protected abstract object BuildSourceWithModifier(IEnumerable<ParseItem> items);
    protected abstract object BuildModifier(IEnumerable<ParseItem> items);
    protected abstract object BuildModifierWithSpec(IEnumerable<ParseItem> items);
    protected abstract object BuildModifierWithScope(IEnumerable<ParseItem> items);
    /// <summary>
    /// CollectStrategies returns CollectList of the items, but CreateStrategyList next to it
    /// throws. Overriding CollectStrategies does not let CreateStrategyList produce a value.
    /// </summary>
    protected virtual object CollectStrategies(IEnumerable<ParseItem> items) { return CollectList(items); }
    protected virtual object CreateStrategyList(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildDistinct(IEnumerable<ParseItem> items);
    protected abstract object BuildSubqueryOption(IEnumerable<ParseItem> items);
    protected abstract object BuildColumnListItem(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule611 and ReduceRule612 throw for every sequence, the empty sequence included.
    /// </summary>
    protected virtual object ReduceRule611(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule612(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildTextNode(IEnumerable<ParseItem> items);
    protected abstract object BuildGrouping(IEnumerable<ParseItem> items);
    protected abstract object BuildSelectOptions(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReturnTrue04 and ReturnFalse04 never read items. A sequence of any length, or null, gives
    /// the same boxed value each time, though not the same box.
    /// </summary>
    protected virtual object ReturnTrue04(IEnumerable<ParseItem> items) { return true; }
    protected virtual object ReturnFalse04(IEnumerable<ParseItem> items) { return false; }
    protected abstract object BuildSourceNode(IEnumerable<ParseItem> items);
    protected abstract object PassThroughZeroA(IEnumerable<ParseItem> items);
    protected abstract object PassThroughZeroB(IEnumerable<ParseItem> items);
    protected abstract object PassThroughSecondAlt(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullG(IEnumerable<ParseItem> items);
    protected abstract object BuildIdentifier2(IEnumerable<ParseItem> items);
    protected abstract object BuildKeyword2(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule625 to ReduceRule631 are seven throwing defaults. A subclass that handles only
    /// some inputs in an override can still throw for the rest from its own code.
    /// </summary>
    protected virtual object ReduceRule625(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule626(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule627(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule628(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule629(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule630(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule631(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildSubquerySequence(IEnumerable<ParseItem> items);
    protected abstract object BuildSubquery(IEnumerable<ParseItem> items);
    protected abstract object BuildEmptySubquery(IEnumerable<ParseItem> items);
    protected abstract object BuildSourceDefault(IEnumerable<ParseItem> items);
    protected abstract object BuildSource3(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceTrue, ReduceTrueAlternate and ReduceFalse are abstract, so unlike the ReturnTrue and
    /// ReturnFalse hooks numbered 01 to 04 they have no fixed boxed value. Callers must not assume
    /// a bool without checking.
    /// </summary>
    protected abstract object ReduceTrue(IEnumerable<ParseItem> items);
    protected abstract object ReduceTrueAlternate(IEnumerable<ParseItem> items);
    protected abstract object ReduceFalse(IEnumerable<ParseItem> items);
    protected abstract object GetKeywordC(IEnumerable<ParseItem> items);
    protected abstract object GetKeywordD(IEnumerable<ParseItem> items);
    protected abstract object GetEmptyText(IEnumerable<ParseItem> items);
    protected abstract object BuildSubqueryHolder(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullH(IEnumerable<ParseItem> items);
    protected abstract object BuildOrdering(IEnumerable<ParseItem> items);
    protected abstract object BuildAliasedOption(IEnumerable<ParseItem> items);
    protected abstract object BuildColumnDefFull(IEnumerable<ParseItem> items);
    protected abstract object BuildColumnDefShort(IEnumerable<ParseItem> items);
    protected abstract object BuildAtNode(IEnumerable<ParseItem> items);
    protected abstract object BuildAtNull(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule651 and ReduceRule652 throw. They sit right before BuildOrderClause, which is
    /// abstract and has no relation to them.
    /// </summary>
    protected virtual object ReduceRule651(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule652(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildOrderClause(IEnumerable<ParseItem> items);
    protected abstract object ReduceOrderedExpression(IEnumerable<ParseItem> items);
    protected abstract object ReduceSelectExpression(IEnumerable<ParseItem> items);
    protected abstract object ReduceFromClause(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullG(IEnumerable<ParseItem> items);
    protected abstract object ReduceExpressionListAll(IEnumerable<ParseItem> items);
    protected abstract object ReduceExpressionListAgain(IEnumerable<ParseItem> items);
    protected abstract object ReduceTableRef(IEnumerable<ParseItem> items);
    protected abstract object ReduceExpressionPair(IEnumerable<ParseItem> items);
    protected abstract object ReduceExpressionSingle(IEnumerable<ParseItem> items);
    protected abstract object ReducePassSecondG(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullH(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule665 to ReduceRule679 are fifteen throwing defaults. An override added for one of
    /// them changes only calls made to that exact name.
    /// </summary>
    protected virtual object ReduceRule665(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule666(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule667(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule668(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule669(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule670(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule671(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule672(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule673(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule674(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule675(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule676(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule677(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule678(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule679(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildCondition(IEnumerable<ParseItem> items);
    protected abstract object BuildSourceWithOwner(IEnumerable<ParseItem> items);
    protected abstract object BuildSourceWithOwnerAndOrdinal(IEnumerable<ParseItem> items);
    protected abstract object BuildExpressionSequence(IEnumerable<ParseItem> items);
    protected abstract object BuildExpressionList(IEnumerable<ParseItem> items);
    protected abstract object ReduceKeywordFirst(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule686 and ReduceRule687 throw and interrupt the abstract expression and clause hooks
    /// around them.
    /// </summary>
    protected virtual object ReduceRule686(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule687(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildWhereClause(IEnumerable<ParseItem> items);
    protected abstract object BuildAlias(IEnumerable<ParseItem> items);
    protected abstract object BuildFromSequence(IEnumerable<ParseItem> items);
    protected abstract object BuildFromClause(IEnumerable<ParseItem> items);
    protected abstract object BuildTableRef(IEnumerable<ParseItem> items);
    protected abstract object BuildOwner(IEnumerable<ParseItem> items);
    protected abstract object BuildJoin2(IEnumerable<ParseItem> items);
    protected abstract object BuildJoinWithCondition(IEnumerable<ParseItem> items);
    protected abstract object GetKeywordB(IEnumerable<ParseItem> items);
    protected abstract object GetKeywordA(IEnumerable<ParseItem> items);
    protected abstract object BuildInsertTargetSequence(IEnumerable<ParseItem> items);
    protected abstract object BuildInsertTarget(IEnumerable<ParseItem> items);
    protected abstract object BuildEmptyValues(IEnumerable<ParseItem> items);
    protected abstract object BuildInsertTargetSimple(IEnumerable<ParseItem> items);
    protected abstract object BuildInsertTargetAliased(IEnumerable<ParseItem> items);
    protected abstract object BuildSelectStatement(IEnumerable<ParseItem> items);
    protected abstract object BuildSelectStatementAlt(IEnumerable<ParseItem> items);
    protected abstract object BuildScalarOption(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullJ(IEnumerable<ParseItem> items);
    protected abstract object BuildScalar(IEnumerable<ParseItem> items);
    protected abstract object ReturnNullI(IEnumerable<ParseItem> items);
    protected virtual object ReduceRule709(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// The three create-mode hooks are abstract. An override may return an enum value, which
    /// arrives boxed, and unboxing it must name that enum or its exact underlying type.
    /// </summary>
    protected abstract object GetCreateModeCreateOrAlter(IEnumerable<ParseItem> items);
    protected abstract object GetCreateModeCreateOrReplace(IEnumerable<ParseItem> items);
    protected abstract object GetCreateModeCreate(IEnumerable<ParseItem> items);
    protected virtual object ReduceRule713(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule714(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// ReturnTrue2 and ReturnFalse2 differ from ReturnTrue02 and ReturnFalse02 by one character but
    /// are abstract, with no fixed value. Overriding ReturnTrue2 does nothing for calls made to
    /// ReturnTrue02.
    /// </summary>
    protected abstract object ReturnTrue2(IEnumerable<ParseItem> items);
    protected abstract object ReturnFalse2(IEnumerable<ParseItem> items);
    protected abstract object BuildObjectSequence(IEnumerable<ParseItem> items);
    protected abstract object BuildObjectNode(IEnumerable<ParseItem> items);
    protected abstract object BuildObjectWithIndexDef(IEnumerable<ParseItem> items);
    protected abstract object BuildObjectWithKind(IEnumerable<ParseItem> items);
    protected abstract object BuildCreateNodeAlias(IEnumerable<ParseItem> items);
    protected abstract object BuildCreateNode(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule723 throws by default and is the only virtual hook among the create and index
    /// builders around it.
    /// </summary>
    protected virtual object ReduceRule723(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected abstract object BuildCreateOptions(IEnumerable<ParseItem> items);
    protected abstract object BuildCreateOptionsAlt(IEnumerable<ParseItem> items);
    protected abstract object BuildIndexDefNode(IEnumerable<ParseItem> items);
    protected abstract object BuildIndexDefFull(IEnumerable<ParseItem> items);
    protected abstract object BuildListNodeSequence(IEnumerable<ParseItem> items);
    protected abstract object BuildIndexNode(IEnumerable<ParseItem> items);
    protected abstract object BuildListNodeA(IEnumerable<ParseItem> items);
    protected abstract object BuildListNodeB(IEnumerable<ParseItem> items);
    protected abstract object BuildListNodeC(IEnumerable<ParseItem> items);
    protected abstract object BuildListNodeD(IEnumerable<ParseItem> items);
    protected abstract object BuildListNodeE(IEnumerable<ParseItem> items);
    protected abstract object BuildLiteralB(IEnumerable<ParseItem> items);
    protected abstract object BuildLiteralA(IEnumerable<ParseItem> items);
    protected abstract object BuildRangeB(IEnumerable<ParseItem> items);
    protected abstract object BuildRangeFull(IEnumerable<ParseItem> items);
    protected abstract object BuildRangeA(IEnumerable<ParseItem> items);
    /// <summary>
    /// If an override negates an int, -int.MinValue stays int.MinValue in unchecked arithmetic and
    /// throws OverflowException in a checked block. Text such as -2147483648 cannot be produced by
    /// parsing 2147483648 as int and then negating it, because that parse already overflows.
    /// </summary>
    protected abstract object NegateIntValue(IEnumerable<ParseItem> items);
    /// <summary>
    /// ToIntPlain and ToIntValue have no body here. An override that uses int.Parse throws
    /// FormatException for text like 1.5 and OverflowException for text beyond the int range, while
    /// int.TryParse reports both as false.
    /// </summary>
    protected abstract object ToIntPlain(IEnumerable<ParseItem> items);
    protected abstract object ToIntValue(IEnumerable<ParseItem> items);
    /// <summary>
    /// ForwardFirstChild12 returns FirstValue, and ReturnNull05 below it returns null without
    /// reading items. The same input thus gives FirstValue's result from one and null from the
    /// other.
    /// </summary>
    protected virtual object ForwardFirstChild12(IEnumerable<ParseItem> items) { return FirstValue(items); }
    protected virtual object ReturnNull05(IEnumerable<ParseItem> items) { return null; }
    /// <summary>
    /// ReduceRule745 and ReduceRule746 throw for any items, placed between the integer converters
    /// and the text getters.
    /// </summary>
    protected virtual object ReduceRule745(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule746(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// GetTextA to GetTextD and GetEmptyTextAlt are abstract. An override returning string.Empty
    /// for GetEmptyTextAlt and one returning null are different results to any caller that checks
    /// result is string.
    /// </summary>
    protected abstract object GetTextA(IEnumerable<ParseItem> items);
    protected abstract object GetTextB(IEnumerable<ParseItem> items);
    protected abstract object GetTextC(IEnumerable<ParseItem> items);
    protected abstract object GetTextD(IEnumerable<ParseItem> items);
    protected abstract object GetEmptyTextAlt(IEnumerable<ParseItem> items);
    protected abstract object PassThroughThird(IEnumerable<ParseItem> items);
    protected abstract object BuildEmptyStatement(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule754 to ReduceRule759 are six throwing defaults. BuildEmptyArgument after them is
    /// abstract, so it splits this run from the next.
    /// </summary>
    protected virtual object ReduceRule754(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule755(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule756(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule757(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule758(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule759(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// BuildEmptyArgument needs an override even though the throwing hooks around it do not;
    /// leaving it out shows up when building the subclass.
    /// </summary>
    protected abstract object BuildEmptyArgument(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceRule761 to ReduceRule767 are seven more throwing defaults, each independent of the
    /// others.
    /// </summary>
    protected virtual object ReduceRule761(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule762(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule763(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule764(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule765(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule766(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule767(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// ReturnTrue01 and ReturnFalse01 box a new bool on each call. A caller storing results in a
    /// HashSet&lt;object&gt; gets one entry per value, because Equals and GetHashCode on boxed
    /// bools follow the value.
    /// </summary>
    protected virtual object ReturnTrue01(IEnumerable<ParseItem> items) { return true; }
    protected virtual object ReturnFalse01(IEnumerable<ParseItem> items) { return false; }
    /// <summary>
    /// ReduceRule770 to ReduceRule816 form the longest unbroken run of throwing defaults here,
    /// forty-seven members. An override for any one of them must be written separately, because a
    /// virtual member cannot be overridden by pattern or range.
    /// </summary>
    protected virtual object ReduceRule770(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule771(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule772(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule773(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule774(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule775(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule776(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule777(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule778(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule779(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule780(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule781(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule782(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule783(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule784(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule785(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule786(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule787(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// Each of these passes the very items it received to Unsupported. The thrown object can
    /// therefore reflect the items at that call, and two calls with different items may throw
    /// different objects.
    /// </summary>
    protected virtual object ReduceRule788(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule789(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule790(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule791(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule792(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule793(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule794(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule795(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule796(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule797(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule798(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule799(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule800(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule801(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule802(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule803(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// The run of throwing defaults ends here. Every hook from ReduceComment onward is abstract and
    /// has no throwing fallback.
    /// </summary>
    protected virtual object ReduceRule804(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule805(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule806(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule807(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule808(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule809(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule810(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule811(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule812(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule813(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule814(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule815(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    protected virtual object ReduceRule816(IEnumerable<ParseItem> items) { throw Unsupported(items); }
    /// <summary>
    /// ReduceComment and the hooks after it, to the end of the class, are abstract. A concrete
    /// subclass cannot be instantiated until each of them has an override, whatever the subclass
    /// actually uses.
    /// </summary>
    protected abstract object ReduceComment(IEnumerable<ParseItem> items);
    protected abstract object ReducePassSecondC(IEnumerable<ParseItem> items);
    protected abstract object ReducePassSecondD(IEnumerable<ParseItem> items);
    protected abstract object ReducePassSecondB(IEnumerable<ParseItem> items);
    protected abstract object ReducePassSecond(IEnumerable<ParseItem> items);
    protected abstract object ReducePassSecondF(IEnumerable<ParseItem> items);
    protected abstract object ReduceDeclareDatabase(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstM(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullI(IEnumerable<ParseItem> items);
    protected abstract object ReduceDataSourceRef(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstP(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullK(IEnumerable<ParseItem> items);
    protected abstract object ReducePassThirdA(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstK(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullE(IEnumerable<ParseItem> items);
    protected abstract object ReduceInsertList(IEnumerable<ParseItem> items);
    protected abstract object ReduceValuesClause(IEnumerable<ParseItem> items);
    protected abstract object ReduceSelectList(IEnumerable<ParseItem> items);
    protected abstract object ReduceTableDefinition(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstL(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullF(IEnumerable<ParseItem> items);
    /// <summary>
    /// BuildDeclareTable is abstract like the Reduce hooks around it. Its different prefix does not
    /// change how it is declared or overridden.
    /// </summary>
    protected abstract object BuildDeclareTable(IEnumerable<ParseItem> items);
    protected abstract object ReduceSelectStatement(IEnumerable<ParseItem> items);
    protected abstract object ReducePassSecondI(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullM(IEnumerable<ParseItem> items);
    protected abstract object ReducePassThirdB(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullL(IEnumerable<ParseItem> items);
    protected abstract object ReduceColumnItemList(IEnumerable<ParseItem> items);
    protected abstract object ReduceColumnDefinitionSingle(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstQ(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstR(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstS(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstT(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstU(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstV(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstW(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstX(IEnumerable<ParseItem> items);
    protected abstract object ReduceJoinClause(IEnumerable<ParseItem> items);
    protected abstract object ReduceEmptyClause(IEnumerable<ParseItem> items);
    /// <summary>
    /// The year, quarter and month to date hooks are three separate abstract members. None derives
    /// its value from another, so each needs its own body.
    /// </summary>
    protected abstract object ReducePeriodYearToDate(IEnumerable<ParseItem> items);
    protected abstract object ReducePeriodQuarterToDate(IEnumerable<ParseItem> items);
    protected abstract object ReducePeriodMonthToDate(IEnumerable<ParseItem> items);
    protected abstract object ReduceAggregateItem(IEnumerable<ParseItem> items);
    protected abstract object ReduceGroupItem(IEnumerable<ParseItem> items);
    protected abstract object ReduceFunctionCall(IEnumerable<ParseItem> items);
    protected abstract object ReduceInsertClause(IEnumerable<ParseItem> items);
    protected abstract object ReduceInsertSource(IEnumerable<ParseItem> items);
    protected abstract object ReduceIdentifier(IEnumerable<ParseItem> items);
    protected abstract object ReduceTextLiteral(IEnumerable<ParseItem> items);
    protected abstract object ReduceColumnList(IEnumerable<ParseItem> items);
    protected abstract object ReduceColumnBinding(IEnumerable<ParseItem> items);
    protected abstract object ReduceBusinessItemList(IEnumerable<ParseItem> items);
    protected abstract object ReduceItemReference(IEnumerable<ParseItem> items);
    protected abstract object ReduceItemName(IEnumerable<ParseItem> items);
    protected abstract object ReduceOptionListFilled(IEnumerable<ParseItem> items);
    protected abstract object ReduceOptionListEmpty(IEnumerable<ParseItem> items);
    protected abstract object ReduceBusinessItem(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstJ(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullD(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstI(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullC(IEnumerable<ParseItem> items);
    /// <summary>
    /// ReduceBusinessItemA, C and B are declared in that order. The letter in each name is part of
    /// the identifier only and has no link to the declaration order.
    /// </summary>
    protected abstract object ReduceBusinessItemA(IEnumerable<ParseItem> items);
    protected abstract object ReduceBusinessItemC(IEnumerable<ParseItem> items);
    protected abstract object ReduceBusinessItemB(IEnumerable<ParseItem> items);
    protected abstract object ReducePassThirdC(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullN(IEnumerable<ParseItem> items);
    protected abstract object ReduceHavingTermList(IEnumerable<ParseItem> items);
    protected abstract object ReduceHavingClause(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstY(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstZ(IEnumerable<ParseItem> items);
    protected abstract object ReduceSubqueryExpression(IEnumerable<ParseItem> items);
    protected abstract object ReduceEmptyExpression(IEnumerable<ParseItem> items);
    protected abstract object ReduceParameterItem(IEnumerable<ParseItem> items);
    protected abstract object ReduceBinaryTerm(IEnumerable<ParseItem> items);
    protected abstract object ReducePassSecondH(IEnumerable<ParseItem> items);
    protected abstract object ReduceNullJ(IEnumerable<ParseItem> items);
    protected abstract object ReduceNameLiteral(IEnumerable<ParseItem> items);
    protected abstract object ReduceTermExpression(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstN(IEnumerable<ParseItem> items);
    protected abstract object ReducePassFirstO(IEnumerable<ParseItem> items);
    protected abstract object ReduceValueExpressionB(IEnumerable<ParseItem> items);
    protected abstract object ReduceValueExpressionA(IEnumerable<ParseItem> items);
    protected abstract object ReduceTermList(IEnumerable<ParseItem> items);
    protected abstract object ReduceTermListAgain(IEnumerable<ParseItem> items);
    protected abstract object ReduceTermWrapper(IEnumerable<ParseItem> items);
    protected abstract object ReduceExpressionWrapper(IEnumerable<ParseItem> items);
    /// <summary>
    /// This is the last hook in the table. Adding a virtual hook after it leaves existing
    /// subclasses building as before. Adding an abstract one stops each concrete subclass that
    /// lacks an override for it from building.
    /// </summary>
    protected abstract object ReduceBinaryExpression(IEnumerable<ParseItem> items);
}
