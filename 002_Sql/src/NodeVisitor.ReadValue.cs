internal abstract partial class NodeVisitor : ValueSourceBase {

    /// <summary>
    /// ReadValue turns one ValueDescriptor into an object. It reads the numeric code in c.op, picks
    /// the single handler bound to that code, passes it c.operand and returns whatever that handler
    /// returns. Every case ends in break, so one handler runs per call, and ReadValue adds no
    /// conversion, caching or checking of its own. Both c and c.op must be non-null. Otherwise
    /// reading c.op.code raises NullReferenceException before any handler is reached.
    /// </summary>
    protected object ReadValue(ValueDescriptor c) {
        // s starts as null and only a matching case overwrites it. A code with no case therefore
        // returns null without any error, and the caller cannot tell that apart from a handler
        // that returned null itself. A new code does nothing until it gets its own case in the
        // switch below.
        object s = null;

        // f refers to the same descriptor object as c. ValueDescriptor has to be a reference type
        // for f to be set to null further down, so this is a second reference and not a copy.
        // Every case reads operand through f, and f and c give the same operand.
        ValueDescriptor f = c;
        // The switch reads c.op.code once and jumps to the matching case. The cases cover each
        // code from 0 to 903 with no gaps, each case names one handler, and each passes f.operand
        // unchanged as the only argument. A handler that returns a value type, such as a number or
        // a flag, has that value boxed when it is stored in s, so callers get an object and must
        // cast. Example: a code of 5 sends the operand to ReduceIntegerValue and returns its
        // result, while a code of 904 or -1 reaches default and yields null.
        switch (c.op.code) {
            #region Block1
            // Code 0 is an ordinary entry, not a marker for "nothing". A descriptor whose code is
            // zero runs ReturnFirst instead of falling through to default. The case number is the
            // only link between a code and its handler, so renumbering one case rewires every
            // descriptor that carries that code, with no error at build time or at run time.
            case 0:
                s = ReturnFirst(f.operand);
                // Each case ends in break because C# allows no fall-through from one non-empty
                // case into the next. Leaving a break out is a compile error, not a way to chain
                // two handlers. To run two handlers for one code, the case body has to call both
                // and choose which result goes into s.
                break;
            case 1:
                s = BuildExecute(f.operand);
                break;
            // ReduceSmtpAddress has near namesakes further down the table: ReduceSmtpAddressItem
            // at code 55 and ReduceSmptAccount at code 57, the last spelled as it stands. They are
            // three separate cases, so changing which handler one of these codes calls leaves the
            // other two codes as they were.
            case 2:
                s = ReduceSmtpAddress(f.operand);
                break;
            case 3:
                s = CollectScriptNodes(f.operand);
                break;
            case 4:
                s = CreateSqFromNode(f.operand);
                break;
            // Codes 5, 6, 7, 9, 10 and 11 reach ReduceIntegerValue, ReduceCleanedStringValue,
            // ReduceDoubleValue, ReduceNameValue, ReduceStringValue and ReduceNullValue. Codes 12
            // and 13 reach the Negative variants of the integer and double handlers.
            // NegateIntValue, ToIntPlain and ToIntValue sit at codes 740, 741 and 742 as separate
            // entries. Each of these paths is chosen by its own code, so rerouting one leaves the
            // others on their current handlers.
            case 5:
                s = ReduceIntegerValue(f.operand);
                break;
            case 6:
                s = ReduceCleanedStringValue(f.operand);
                break;
            case 7:
                s = ReduceDoubleValue(f.operand);
                break;
            case 8:
                s = ReducePassFirstAa(f.operand);
                break;
            case 9:
                s = ReduceNameValue(f.operand);
                break;
            case 10:
                s = ReduceStringValue(f.operand);
                break;
            case 11:
                s = ReduceNullValue(f.operand);
                break;
            case 12:
                s = ReduceNegativeIntegerValue(f.operand);
                break;
            case 13:
                s = ReduceNegativeDoubleValue(f.operand);
                break;
            case 14:
                s = ReducePassFirstAb(f.operand);
                break;
            // Several Create handlers carry short letter groups in their names: Rk here, then Qb
            // at 17, Ru at 32, Fr at 44, Hc at 46, Nr at 47, Ca at 49, Cf at 51, Y at 54, Rm at
            // 179, Pm at 193, Si at 208, Sg at 209, Aj at 250, Aw at 263, Km at 290 and Nn at 295.
            // They sit between descriptive handlers with no block of their own, and ReadValue
            // treats them exactly like the rest.
            case 15:
                s = CreateRkNode(f.operand);
                break;
            case 16:
                s = ReduceUnaryExpression(f.operand);
                break;
            case 17:
                s = CreateQbNode(f.operand);
                break;
            case 18:
                s = ReduceParenExpression(f.operand);
                break;
            case 19:
                s = ReduceQuotedValue(f.operand);
                break;
            case 20:
                s = BuildSubqueryDistinct(f.operand);
                break;
            // ForwardSecondChild01 sits at code 21, and its siblings are scattered: 02 at code
            // 266, 03 at code 52 and 04 at code 210. Their suffixes do not rise with the code, so
            // a suffix cannot be used to work out which code reaches it.
            case 21:
                s = ForwardSecondChild01(f.operand);
                break;
            // CreateEmptyNode is one of many handlers whose names mention empty results. Others
            // include BuildEmptyString at 201, BuildEmpty at 484, BuildEmptyNode at 556,
            // BuildEmptyValues at 700 and BuildEmptyArgument at 760. ReadValue hands each of them
            // the operand like any other handler and returns what it gives back, so what a code's
            // result holds, empty or null, is decided inside the handler, not by this switch.
            case 22:
                s = CreateEmptyNode(f.operand);
                break;
            // Codes 23 to 31 reach ForwardFirstChild01 to ForwardFirstChild09 in step. Across the
            // whole table, each of ForwardFirstChild01 through ForwardFirstChild81 is used by
            // exactly one code, but after 09 the suffix stops matching the code order: 10 is at
            // code 45, 11 at 294, 12 at 743, 13 and 14 at 214 and 215, and 15 to 20 at 66 to 71.
            // The remaining suffixes are laid out in blocks at codes 74 to 134.
            case 23:
                s = ForwardFirstChild01(f.operand);
                break;
            case 24:
                s = ForwardFirstChild02(f.operand);
                break;
            case 25:
                s = ForwardFirstChild03(f.operand);
                break;
            case 26:
                s = ForwardFirstChild04(f.operand);
                break;
            case 27:
                s = ForwardFirstChild05(f.operand);
                break;
            case 28:
                s = ForwardFirstChild06(f.operand);
                break;
            case 29:
                s = ForwardFirstChild07(f.operand);
                break;
            case 30:
                s = ForwardFirstChild08(f.operand);
                break;
            case 31:
                s = ForwardFirstChild09(f.operand);
                break;
            case 32:
                s = CreateRuNode(f.operand);
                break;
            case 33:
                s = ReducePassFirst(f.operand);
                break;
            case 34:
                s = ReducePassFirstB(f.operand);
                break;
            case 35:
                s = ReducePassFirstC(f.operand);
                break;
            case 36:
                s = ReducePassFirstD(f.operand);
                break;
            case 37:
                s = ReduceNodeList(f.operand);
                break;
            case 38:
                s = ReduceScriptNode(f.operand);
                break;
            // Every ReduceRule handler carries its own code in its name. ReduceRule39 is at case
            // 39, ReduceRule135 at 135 and ReduceRule816 at 816, and the same holds for every
            // other ReduceRule entry in the table. The longest unbroken run covers codes 770 to
            // 816. Keeping this match when a case moves or a new one is added lets a reader go
            // from a handler name straight to its code.
            case 39:
                s = ReduceRule39(f.operand);
                break;
            case 40:
                s = ReduceRule40(f.operand);
                break;
            case 41:
                s = ReduceRule41(f.operand);
                break;
            case 42:
                s = ReduceRule42(f.operand);
                break;
            case 43:
                s = ReduceRule43(f.operand);
                break;
            case 44:
                s = CreateFrNode(f.operand);
                break;
            case 45:
                s = ForwardFirstChild10(f.operand);
                break;
            case 46:
                s = CreateHcNode(f.operand);
                break;
            case 47:
                s = CreateNrNode(f.operand);
                break;
            case 48:
                s = CreateExecuteAction(f.operand);
                break;
            case 49:
                s = CreateCaNode(f.operand);
                break;
            case 50:
                s = CollectCaNodes(f.operand);
                break;
            case 51:
                s = CreateCfNode(f.operand);
                break;
            case 52:
                s = ForwardSecondChild03(f.operand);
                break;
            case 53:
                s = ReturnNull03(f.operand);
                break;
            case 54:
                s = CreateYNode(f.operand);
                break;
            case 55:
                s = ReduceSmtpAddressItem(f.operand);
                break;
            case 56:
                s = ReduceNullO(f.operand);
                break;
            case 57:
                s = ReduceSmptAccount(f.operand);
                break;
            case 58:
                s = ReduceRule58(f.operand);
                break;
            // Codes 59 to 62 reach the four BuildLimit handlers. Related names live elsewhere:
            // ReturnNullLimit at 325, CreateRowLimit with its PreviousRows and AllRows forms at
            // 458 to 460, and the three CreateOffset handlers at 466 to 468. Each is its own code,
            // so editing the limit cases here does not reroute those.
            case 59:
                s = BuildLimit(f.operand);
                break;
            case 60:
                s = BuildLimitCount(f.operand);
                break;
            case 61:
                s = BuildLimitOffset(f.operand);
                break;
            case 62:
                s = BuildLimitAll(f.operand);
                break;
            // Codes 63 to 65 reach BuildScriptList, BuildStatement and AttachSqlStatement.
            // BuildStatement2 at code 167 is a different method from BuildStatement, not an
            // overload, because its name differs. The two codes can therefore return different
            // results for the same operand.
            case 63:
                s = BuildScriptList(f.operand);
                break;
            case 64:
                s = BuildStatement(f.operand);
                break;
            case 65:
                s = AttachSqlStatement(f.operand);
                break;
            case 66:
                s = ForwardFirstChild15(f.operand);
                break;
            case 67:
                s = ForwardFirstChild16(f.operand);
                break;
            case 68:
                s = ForwardFirstChild17(f.operand);
                break;
            case 69:
                s = ForwardFirstChild18(f.operand);
                break;
            case 70:
                s = ForwardFirstChild19(f.operand);
                break;
            case 71:
                s = ForwardFirstChild20(f.operand);
                break;
            case 72:
                s = ReturnNull06(f.operand);
                break;
            case 73:
                s = AttachRjToRh(f.operand);
                break;
            // From code 74 to 104 the ForwardFirstChild suffixes come in blocks: 80 and 81 at 74
            // and 75, 49 at 76, 55 to 62 at 77 to 84, 50 to 54 at 85 to 89, 41 at 90, 64 and 63 at
            // 91 and 92, and 68 to 79 at 93 to 104. Within each block the suffix rises by one per
            // code. A handler's code can be found by locating its block and counting from the
            // block's first code.
            case 74:
                s = ForwardFirstChild80(f.operand);
                break;
            case 75:
                s = ForwardFirstChild81(f.operand);
                break;
            case 76:
                s = ForwardFirstChild49(f.operand);
                break;
            case 77:
                s = ForwardFirstChild55(f.operand);
                break;
            case 78:
                s = ForwardFirstChild56(f.operand);
                break;
            case 79:
                s = ForwardFirstChild57(f.operand);
                break;
            case 80:
                s = ForwardFirstChild58(f.operand);
                break;
            case 81:
                s = ForwardFirstChild59(f.operand);
                break;
            case 82:
                s = ForwardFirstChild60(f.operand);
                break;
            case 83:
                s = ForwardFirstChild61(f.operand);
                break;
            case 84:
                s = ForwardFirstChild62(f.operand);
                break;
            case 85:
                s = ForwardFirstChild50(f.operand);
                break;
            case 86:
                s = ForwardFirstChild51(f.operand);
                break;
            case 87:
                s = ForwardFirstChild52(f.operand);
                break;
            case 88:
                s = ForwardFirstChild53(f.operand);
                break;
            case 89:
                s = ForwardFirstChild54(f.operand);
                break;
            case 90:
                s = ForwardFirstChild41(f.operand);
                break;
            case 91:
                s = ForwardFirstChild64(f.operand);
                break;
            case 92:
                s = ForwardFirstChild63(f.operand);
                break;
            case 93:
                s = ForwardFirstChild68(f.operand);
                break;
            case 94:
                s = ForwardFirstChild69(f.operand);
                break;
            case 95:
                s = ForwardFirstChild70(f.operand);
                break;
            case 96:
                s = ForwardFirstChild71(f.operand);
                break;
            case 97:
                s = ForwardFirstChild72(f.operand);
                break;
            case 98:
                s = ForwardFirstChild73(f.operand);
                break;
            case 99:
                s = ForwardFirstChild74(f.operand);
                break;
            case 100:
                s = ForwardFirstChild75(f.operand);
                break;
            case 101:
                s = ForwardFirstChild76(f.operand);
                break;
            case 102:
                s = ForwardFirstChild77(f.operand);
                break;
            case 103:
                s = ForwardFirstChild78(f.operand);
                break;
            case 104:
                s = ForwardFirstChild79(f.operand);
                break;
            // From code 105 to 134 the remaining ForwardFirstChild suffixes run as follows: 21 to
            // 30 at 105 to 114, 33 to 40 at 115 to 122, 31 and 32 at 123 and 124, 42 to 48 at 125
            // to 131, and 65 to 67 at 132 to 134. Together with the earlier blocks and the single
            // entries at 45, 294 and 743, this accounts for every suffix from 01 to 81 once.
            case 105:
                s = ForwardFirstChild21(f.operand);
                break;
            case 106:
                s = ForwardFirstChild22(f.operand);
                break;
            case 107:
                s = ForwardFirstChild23(f.operand);
                break;
            case 108:
                s = ForwardFirstChild24(f.operand);
                break;
            case 109:
                s = ForwardFirstChild25(f.operand);
                break;
            case 110:
                s = ForwardFirstChild26(f.operand);
                break;
            case 111:
                s = ForwardFirstChild27(f.operand);
                break;
            case 112:
                s = ForwardFirstChild28(f.operand);
                break;
            case 113:
                s = ForwardFirstChild29(f.operand);
                break;
            case 114:
                s = ForwardFirstChild30(f.operand);
                break;
            case 115:
                s = ForwardFirstChild33(f.operand);
                break;
            case 116:
                s = ForwardFirstChild34(f.operand);
                break;
            case 117:
                s = ForwardFirstChild35(f.operand);
                break;
            case 118:
                s = ForwardFirstChild36(f.operand);
                break;
            case 119:
                s = ForwardFirstChild37(f.operand);
                break;
            case 120:
                s = ForwardFirstChild38(f.operand);
                break;
            case 121:
                s = ForwardFirstChild39(f.operand);
                break;
            case 122:
                s = ForwardFirstChild40(f.operand);
                break;
            case 123:
                s = ForwardFirstChild31(f.operand);
                break;
            case 124:
                s = ForwardFirstChild32(f.operand);
                break;
            case 125:
                s = ForwardFirstChild42(f.operand);
                break;
            case 126:
                s = ForwardFirstChild43(f.operand);
                break;
            case 127:
                s = ForwardFirstChild44(f.operand);
                break;
            case 128:
                s = ForwardFirstChild45(f.operand);
                break;
            case 129:
                s = ForwardFirstChild46(f.operand);
                break;
            case 130:
                s = ForwardFirstChild47(f.operand);
                break;
            case 131:
                s = ForwardFirstChild48(f.operand);
                break;
            case 132:
                s = ForwardFirstChild65(f.operand);
                break;
            case 133:
                s = ForwardFirstChild66(f.operand);
                break;
            case 134:
                s = ForwardFirstChild67(f.operand);
                break;
            case 135:
                s = ReduceRule135(f.operand);
                break;
            case 136:
                s = ReduceRule136(f.operand);
                break;
            case 137:
                s = ReduceRule137(f.operand);
                break;
            case 138:
                s = ReduceRule138(f.operand);
                break;
            case 139:
                s = ReduceRule139(f.operand);
                break;
            case 140:
                s = ReduceRule140(f.operand);
                break;
            case 141:
                s = ReduceRule141(f.operand);
                break;
            // Join-related handlers are spread across the table rather than grouped. BuildJoin is
            // at 142, BuildInnerJoin, BuildLeftJoin, BuildRightJoin and BuildFullJoin at 307 to
            // 310, ForwardJoinOn and ForwardJoinOnSelect at 345 and 346, BuildJoinOn and
            // BuildJoinOnSelect at 395 and 396, BuildJoinDefault, First, Second and BuildNullJoin
            // at 431 to 434, CreateJoinClause at 438, BuildJoin2 and BuildJoinWithCondition at 694
            // and 695, and ReduceJoinClause at 854.
            case 142:
                s = BuildJoin(f.operand);
                break;
            case 143:
                s = ReduceRule143(f.operand);
                break;
            case 144:
                s = ReduceRule144(f.operand);
                break;
            case 145:
                s = ReduceRule145(f.operand);
                break;
            case 146:
                s = ReduceRule146(f.operand);
                break;
            case 147:
                s = ReduceRule147(f.operand);
                break;
            case 148:
                s = ReduceRule148(f.operand);
                break;
            case 149:
                s = ReduceRule149(f.operand);
                break;
            case 150:
                s = ReduceRule150(f.operand);
                break;
            case 151:
                s = ReduceRule151(f.operand);
                break;
            case 152:
                s = ReduceRule152(f.operand);
                break;
            case 153:
                s = ReduceRule153(f.operand);
                break;
            case 154:
                s = ReduceRule154(f.operand);
                break;
            // Codes 155 to 163 reach the select builders, from BuildAliasedSelect to
            // BuildSelectWithSet. ReturnLiteralText2 and ReturnLiteralText1 fall inside this run
            // at 157 and 158, in that order, so the digit in those names does not follow code
            // order either.
            case 155:
                s = BuildAliasedSelect(f.operand);
                break;
            case 156:
                s = BuildSelectWrapper(f.operand);
                break;
            case 157:
                s = ReturnLiteralText2(f.operand);
                break;
            case 158:
                s = ReturnLiteralText1(f.operand);
                break;
            case 159:
                s = BuildFullSelect(f.operand);
                break;
            case 160:
                s = BuildSelectFromSource(f.operand);
                break;
            case 161:
                s = BuildSelectWithFilter(f.operand);
                break;
            case 162:
                s = BuildSelectWithSource(f.operand);
                break;
            case 163:
                s = BuildSelectWithSet(f.operand);
                break;
            case 164:
                s = BuildVariableStatement(f.operand);
                break;
            case 165:
                s = BuildStatementWithOptions(f.operand);
                break;
            case 166:
                s = BuildBlockStatement(f.operand);
                break;
            case 167:
                s = BuildStatement2(f.operand);
                break;
            // ReduceStatementCastA to ReduceStatementCastF sit at codes 168 to 173 in letter
            // order, directly after BuildStatement2 at 167. This is one of the few letter-suffixed
            // families where a handler's position can be worked out: the letter's place in the
            // alphabet plus 167 gives the code, for example D is 167 + 4 = 171.
            case 168:
                s = ReduceStatementCastA(f.operand);
                break;
            case 169:
                s = ReduceStatementCastB(f.operand);
                break;
            case 170:
                s = ReduceStatementCastC(f.operand);
                break;
            case 171:
                s = ReduceStatementCastD(f.operand);
                break;
            case 172:
                s = ReduceStatementCastE(f.operand);
                break;
            case 173:
                s = ReduceStatementCastF(f.operand);
                break;
            case 174:
                s = ReduceRule174(f.operand);
                break;
            // Codes 175 to 192 reach handlers for named tables, references and columns.
            // BuildColumnList at 184 and BuildColumnList2 at 513 are distinct methods, as are
            // BuildColumnRef at 185 and BuildColumnRef2 at 234, so the same operand can be reduced
            // differently depending on which of these codes the descriptor carries.
            case 175:
                s = BuildNamedTable(f.operand);
                break;
            case 176:
                s = BuildNamedTableWithColumn(f.operand);
                break;
            case 177:
                s = ReduceRule177(f.operand);
                break;
            case 178:
                s = ReduceRule178(f.operand);
                break;
            case 179:
                s = CreateRmNode(f.operand);
                break;
            case 180:
                s = ReturnNull04(f.operand);
                break;
            case 181:
                s = BuildReferenceSequence(f.operand);
                break;
            case 182:
                s = BuildReference(f.operand);
                break;
            case 183:
                s = BuildNameFromString(f.operand);
                break;
            case 184:
                s = BuildColumnList(f.operand);
                break;
            case 185:
                s = BuildColumnRef(f.operand);
                break;
            case 186:
                s = BuildParenthesized(f.operand);
                break;
            case 187:
                s = BuildParenthesizedAlt(f.operand);
                break;
            case 188:
                s = ReturnNullF(f.operand);
                break;
            case 189:
                s = BuildColumn(f.operand);
                break;
            case 190:
                s = BuildColumnWithKey(f.operand);
                break;
            case 191:
                s = BuildUnsupported(f.operand);
                break;
            case 192:
                s = BuildNamedColumn(f.operand);
                break;
            case 193:
                s = CreatePmNode(f.operand);
                break;
            // Handlers named for true and false mostly come in adjacent pairs with the true one
            // first: ReturnTrue03 and ReturnFalse03 here, ReturnTrue and ReturnFalse at 204 and
            // 205, 02 at 270 and 271, ReturnTrueValue and ReturnFalseValue at 377 and 378, 04 at
            // 616 and 617, ReturnTrue2 and ReturnFalse2 at 715 and 716, and 01 at 768 and 769.
            // ReturnTrue2 and ReturnTrue02 are different identifiers.
            case 194:
                s = ReturnTrue03(f.operand);
                break;
            case 195:
                s = ReturnFalse03(f.operand);
                break;
            // Source handlers with numbered or suffixed names are separate methods:
            // BuildSourceList2 at 196 and BuildSourceList at 230, BuildSource at 226, BuildSource2
            // at 435 and BuildSource3 at 636. A digit suffix here only separates names. The code,
            // not the number, decides which one receives the operand.
            case 196:
                s = BuildSourceList2(f.operand);
                break;
            case 197:
                s = BuildSourceWrapper(f.operand);
                break;
            case 198:
                s = BuildSourceTerm(f.operand);
                break;
            case 199:
                s = BuildLookupTextOne(f.operand);
                break;
            case 200:
                s = BuildLookupTextTwo(f.operand);
                break;
            case 201:
                s = BuildEmptyString(f.operand);
                break;
            case 202:
                s = BuildTableOptions(f.operand);
                break;
            case 203:
                s = ReturnNullNode(f.operand);
                break;
            case 204:
                s = ReturnTrue(f.operand);
                break;
            case 205:
                s = ReturnFalse(f.operand);
                break;
            case 206:
                s = ReturnFirstNode(f.operand);
                break;
            case 207:
                s = ReturnNull(f.operand);
                break;
            case 208:
                s = CreateSiNode(f.operand);
                break;
            case 209:
                s = CreateSgNode(f.operand);
                break;
            case 210:
                s = ForwardSecondChild04(f.operand);
                break;
            case 211:
                s = CreateEmptyRc(f.operand);
                break;
            case 212:
                s = CollectQxNodes(f.operand);
                break;
            case 213:
                s = CreateRcFromQx(f.operand);
                break;
            case 214:
                s = ForwardFirstChild13(f.operand);
                break;
            case 215:
                s = ForwardFirstChild14(f.operand);
                break;
            // The CreateQz handlers do not sit in the order their number words suggest: Two is at
            // 216, Zero at 217, One at 218 and Three at 219. CreateQyZero and CreateQyOne follow
            // at 220 and 221. A maintainer matching a Qz variant to its code must read the case,
            // not assume Zero comes first.
            case 216:
                s = CreateQzTwo(f.operand);
                break;
            case 217:
                s = CreateQzZero(f.operand);
                break;
            case 218:
                s = CreateQzOne(f.operand);
                break;
            case 219:
                s = CreateQzThree(f.operand);
                break;
            case 220:
                s = CreateQyZero(f.operand);
                break;
            case 221:
                s = CreateQyOne(f.operand);
                break;
            case 222:
                s = ReduceItemList(f.operand);
                break;
            case 223:
                s = ReduceItemWrap(f.operand);
                break;
            // ReturnThirdValue at 224 comes before ReturnSecondValue at 229, and ReturnValueFirst
            // to ReturnValueFourth sit together at 473 to 476. These are separate families with
            // different names, so changing which one a code calls does not move the others.
            case 224:
                s = ReturnThirdValue(f.operand);
                break;
            case 225:
                s = BuildMappedSource(f.operand);
                break;
            case 226:
                s = BuildSource(f.operand);
                break;
            case 227:
                s = BuildRefs(f.operand);
                break;
            case 228:
                s = BuildRefList(f.operand);
                break;
            case 229:
                s = ReturnSecondValue(f.operand);
                break;
            case 230:
                s = BuildSourceList(f.operand);
                break;
            case 231:
                s = BuildSourceFromFirst(f.operand);
                break;
            // GetConstant02 is at code 232 and GetConstant01 at 233, the reverse of their suffix
            // order. GetConstant03 and GetConstant04 follow much later at 264 and 265. None of the
            // suffixes can be read as the code.
            case 232:
                s = GetConstant02(f.operand);
                break;
            case 233:
                s = GetConstant01(f.operand);
                break;
            case 234:
                s = BuildColumnRef2(f.operand);
                break;
            case 235:
                s = BuildNamedRef(f.operand);
                break;
            case 236:
                s = BuildRef(f.operand);
                break;
            case 237:
                s = ReduceRange(f.operand);
                break;
            case 238:
                s = ReduceCondition(f.operand);
                break;
            case 239:
                s = ReducePassFirstE(f.operand);
                break;
            case 240:
                s = ReduceTrueB(f.operand);
                break;
            case 241:
                s = ReduceFalseB(f.operand);
                break;
            case 242:
                s = ReducePassSecondE(f.operand);
                break;
            case 243:
                s = ReduceNullB(f.operand);
                break;
            case 244:
                s = ReduceUnsupportedE(f.operand);
                break;
            case 245:
                s = ReduceNull(f.operand);
                break;
            case 246:
                s = ReduceUnsupportedD(f.operand);
                break;
            case 247:
                s = ReduceUnsupportedC(f.operand);
                break;
            case 248:
                s = ReduceUnsupportedA(f.operand);
                break;
            case 249:
                s = ReduceUnsupportedB(f.operand);
                break;
            case 250:
                s = CreateAjNode(f.operand);
                break;
            // Codes 251 to 254 reach GetTables, GetColumns, GetRoutines and GetStatements, one
            // code each, in that order.
            case 251:
                s = GetTables(f.operand);
                break;
            case 252:
                s = GetColumns(f.operand);
                break;
            case 253:
                s = GetRoutines(f.operand);
                break;
            case 254:
                s = GetStatements(f.operand);
                break;
            // Codes 255 to 257 reach ThrowNotSupported03, 02 and 01, in falling suffix order.
            // ReadValue has no try or catch, so any exception raised by these or any other handler
            // passes straight out to its caller, s is never returned, and the assignment to f
            // below does not run.
            case 255:
                s = ThrowNotSupported03(f.operand);
                break;
            case 256:
                s = ThrowNotSupported02(f.operand);
                break;
            case 257:
                s = ThrowNotSupported01(f.operand);
                break;
            // C# names are case-sensitive, so the Passthrough and PassThrough handlers are all
            // different methods. PassthroughSecondTwo is at 258, PassthroughSecond at 285,
            // PassthroughFirst at 286, Passthrough at 508, Passthrough2 at 595 and
            // PassthroughSecond2 at 596. PassThroughFirst is at 439, PassThroughSecond at 522 and
            // PassThroughThird at 752. Renaming one to match another's casing would change which
            // method the case binds to.
            case 258:
                s = PassthroughSecondTwo(f.operand);
                break;
            // The BuildGroup handlers at 259 to 262 are not the only grouping entries.
            // BuildGroupBy is at 324, CreateGrouping and its five variants at 477 to 482,
            // BuildGroup and BuildGroupWithFlag at 578 and 579, and BuildGrouping at 614. Each
            // code picks one name, so these spread-out entries never share a case.
            case 259:
                s = BuildEmptyGroup(f.operand);
                break;
            case 260:
                s = BuildGroupList(f.operand);
                break;
            case 261:
                s = BuildGroupWrap(f.operand);
                break;
            case 262:
                s = BuildGroupWithTag(f.operand);
                break;
            case 263:
                s = CreateAwNode(f.operand);
                break;
            case 264:
                s = GetConstant03(f.operand);
                break;
            case 265:
                s = GetConstant04(f.operand);
                break;
            case 266:
                s = ForwardSecondChild02(f.operand);
                break;
            case 267:
                s = ReturnNull02(f.operand);
                break;
            // BuildVariable and BuildIdentifier sit at codes 268 and 269. BuildIdentifier2 at 623
            // and ReduceIdentifier at 864 are separate methods, so identifiers reaching ReadValue
            // under different codes go through different handlers.
            case 268:
                s = BuildVariable(f.operand);
                break;
            case 269:
                s = BuildIdentifier(f.operand);
                break;
            case 270:
                s = ReturnTrue02(f.operand);
                break;
            case 271:
                s = ReturnFalse02(f.operand);
                break;
            case 272:
                s = BuildColumnFlag(f.operand);
                break;
            case 273:
                s = ReturnNullColumn(f.operand);
                break;
            case 274:
                s = BuildColumnName(f.operand);
                break;
            case 275:
                s = ReduceRule275(f.operand);
                break;
            case 276:
                s = ReduceRule276(f.operand);
                break;
            // Codes 277 to 284 reach statement-level handlers, from BuildStatementList to
            // BuildKeyedClause. BuildNullStatement at 282 goes through a handler like every other
            // code; ReadValue has no shortcut that returns null for it directly.
            case 277:
                s = BuildStatementList(f.operand);
                break;
            case 278:
                s = BuildBlock(f.operand);
                break;
            case 279:
                s = BuildClause(f.operand);
                break;
            case 280:
                s = BuildPassthroughStatement(f.operand);
                break;
            case 281:
                s = BuildEmptyParameters(f.operand);
                break;
            case 282:
                s = BuildNullStatement(f.operand);
                break;
            case 283:
                s = BuildAssignment(f.operand);
                break;
            case 284:
                s = BuildKeyedClause(f.operand);
                break;
            case 285:
                s = PassthroughSecond(f.operand);
                break;
            case 286:
                s = PassthroughFirst(f.operand);
                break;
            case 287:
                s = ReducePassFirstF(f.operand);
                break;
            case 288:
                s = ReducePassFirstG(f.operand);
                break;
            case 289:
                s = ReducePassFirstH(f.operand);
                break;
            case 290:
                s = CreateKmNode(f.operand);
                break;
            case 291:
                s = ReturnNull01(f.operand);
                break;
            case 292:
                s = BuildOptions(f.operand);
                break;
            case 293:
                s = BuildOptionsFrom(f.operand);
                break;
            case 294:
                s = ForwardFirstChild11(f.operand);
                break;
            case 295:
                s = CreateNnNode(f.operand);
                break;
            // BuildMerge, BuildMergeWithoutFlag and BuildMergeWithFlag take codes 296 to 298. The
            // other merge entries, BuildMergeOn at 542, BuildMergeStatement at 546,
            // BuildMergeAllKind at 562, BuildMergeMode at 564 and BuildMergeAllMode at 570, are
            // separate codes.
            case 296:
                s = BuildMerge(f.operand);
                break;
            case 297:
                s = BuildMergeWithoutFlag(f.operand);
                break;
            case 298:
                s = BuildMergeWithFlag(f.operand);
                break;
            case 299:
                s = BuildValueList(f.operand);
                break;
            case 300:
                s = BuildValueListFromSource(f.operand);
                break;
            // ReduceKeywordFourth, Second, Third, Fifth and Sixth take codes 301 to 305 in that
            // order, and ReduceKeywordFirst is at 685. GetKeywordC and GetKeywordD sit at 640 and
            // 641, and GetKeywordB and GetKeywordA at 696 and 697. In each family the ordinal or
            // letter gives no reliable guide to the code.
            case 301:
                s = ReduceKeywordFourth(f.operand);
                break;
            case 302:
                s = ReduceKeywordSecond(f.operand);
                break;
            case 303:
                s = ReduceKeywordThird(f.operand);
                break;
            case 304:
                s = ReduceKeywordFifth(f.operand);
                break;
            case 305:
                s = ReduceKeywordSixth(f.operand);
                break;
            case 306:
                s = ReduceEmptyString(f.operand);
                break;
            // The four plainly named join builders take consecutive codes 307 to 310: inner, left,
            // right, then full.
            case 307:
                s = BuildInnerJoin(f.operand);
                break;
            case 308:
                s = BuildLeftJoin(f.operand);
                break;
            case 309:
                s = BuildRightJoin(f.operand);
                break;
            case 310:
                s = BuildFullJoin(f.operand);
                break;
            case 311:
                s = BuildWhere(f.operand);
                break;
            case 312:
                s = ReturnNullWhere(f.operand);
                break;
            // BuildOrderFlag at 313 is followed by BuildFlagTrue and BuildFlagFalse at 314 and
            // 315. Other order entries sit apart: BuildOrderBy and BuildOrderItem at 517 and 518,
            // BuildOrdering at 645, BuildOrderClause at 653 and ReduceOrderedExpression at 654.
            case 313:
                s = BuildOrderFlag(f.operand);
                break;
            case 314:
                s = BuildFlagTrue(f.operand);
                break;
            case 315:
                s = BuildFlagFalse(f.operand);
                break;
            case 316:
                s = ReturnThirdNode(f.operand);
                break;
            case 317:
                s = ReturnNullGroup(f.operand);
                break;
            case 318:
                s = BuildItemList(f.operand);
                break;
            case 319:
                s = BuildItemWrapper(f.operand);
                break;
            case 320:
                s = BuildItem(f.operand);
                break;
            case 321:
                s = ReturnFirstText(f.operand);
                break;
            case 322:
                s = ReturnFirstToken(f.operand);
                break;
            case 323:
                s = ReturnEmptyString(f.operand);
                break;
            case 324:
                s = BuildGroupBy(f.operand);
                break;
            case 325:
                s = ReturnNullLimit(f.operand);
                break;
            // ForwardFilterB and ForwardFilterC are at 327 and 328 and ForwardFilterA at 349, so
            // the letters do not follow code order. The filter builders BuildAndFilter,
            // BuildOrFilter and BuildFilter sit together at 374 to 376.
            case 326:
                s = BuildAndChain(f.operand);
                break;
            case 327:
                s = ForwardFilterB(f.operand);
                break;
            case 328:
                s = ForwardFilterC(f.operand);
                break;
            // For codes 329 to 348, except 335, the handler at code N is named ForwardX and the
            // handler at N + 50 is named BuildX with the same X. For example, 342 reaches
            // ForwardCompareNode and 392 reaches BuildCompareNode, and 347 reaches ForwardInCheck
            // and 397 reaches BuildInCheck. Keeping the 50-code offset when adding a pair keeps
            // the two halves easy to find from each other.
            case 329:
                s = ForwardPredicate(f.operand);
                break;
            case 330:
                s = ForwardPredicateAlt(f.operand);
                break;
            case 331:
                s = ForwardPredicateThird(f.operand);
                break;
            case 332:
                s = ForwardPredicateFourth(f.operand);
                break;
            case 333:
                s = ForwardPredicateFifth(f.operand);
                break;
            case 334:
                s = ForwardPredicateSixth(f.operand);
                break;
            // CreateScriptCommandWithFlag at 335 breaks the 50-code Forward/Build pairing. Its
            // partner position, 385, holds CreateScriptCommand. CreateScriptCommandDefault at 350
            // and CreateScriptCommandWithoutText at 400 are the two other variants, also 50 apart.
            case 335:
                s = CreateScriptCommandWithFlag(f.operand);
                break;
            case 336:
                s = ForwardPredicateWrappedSecond(f.operand);
                break;
            case 337:
                s = ForwardPredicateWrappedThird(f.operand);
                break;
            case 338:
                s = ForwardPredicateWrapped(f.operand);
                break;
            // ForwardPredicateEight, ForwardPredicateNine and ForwardPredicateSeven come in that
            // order at 339 to 341, and their Build partners at 389 to 391 repeat the same order. A
            // reader cannot assume that Seven precedes Eight.
            case 339:
                s = ForwardPredicateEight(f.operand);
                break;
            case 340:
                s = ForwardPredicateNine(f.operand);
                break;
            case 341:
                s = ForwardPredicateSeven(f.operand);
                break;
            case 342:
                s = ForwardCompareNode(f.operand);
                break;
            case 343:
                s = ForwardCompareExtended(f.operand);
                break;
            case 344:
                s = ForwardNegatedCompare(f.operand);
                break;
            case 345:
                s = ForwardJoinOn(f.operand);
                break;
            case 346:
                s = ForwardJoinOnSelect(f.operand);
                break;
            case 347:
                s = ForwardInCheck(f.operand);
                break;
            case 348:
                s = ForwardExistsCheck(f.operand);
                break;
            case 349:
                s = ForwardFilterA(f.operand);
                break;
            case 350:
                s = CreateScriptCommandDefault(f.operand);
                break;
            // Codes 351 to 357 reach CreateExpressionWithAlias handlers suffixed Copy, Third,
            // Eleventh, Tenth, Seventh, Ninth and Thirteenth. Codes 405 to 411 reach the plain one
            // and Second, Sixth, Fifth, Fourth, Eighth and Twelfth. Together the two runs use each
            // ordinal from Second to Thirteenth once. CreateExpressionFromNodeCopy at 358 and
            // CreateExpressionFromNode at 412 sit at the end of each run.
            case 351:
                s = CreateExpressionWithAliasCopy(f.operand);
                break;
            case 352:
                s = CreateExpressionWithAliasThird(f.operand);
                break;
            case 353:
                s = CreateExpressionWithAliasEleventh(f.operand);
                break;
            case 354:
                s = CreateExpressionWithAliasTenth(f.operand);
                break;
            case 355:
                s = CreateExpressionWithAliasSeventh(f.operand);
                break;
            case 356:
                s = CreateExpressionWithAliasNinth(f.operand);
                break;
            case 357:
                s = CreateExpressionWithAliasThirteenth(f.operand);
                break;
            case 358:
                s = CreateExpressionFromNodeCopy(f.operand);
                break;
            // The CreateTermWithAlias ordinals are split the same way. Codes 359 to 368 carry
            // Second, Fifth, Nineteenth, Sixteenth, Eighteenth, Ninth, Tenth, Thirteenth,
            // Fourteenth and Third. Codes 413 to 422 carry the plain one and Fourth, Fifteenth,
            // Sixth, Seventeenth, Seventh, Eighth, Eleventh, Twelfth and Copy. Between them each
            // ordinal from Second to Nineteenth appears once.
            case 359:
                s = CreateTermWithAliasSecond(f.operand);
                break;
            case 360:
                s = CreateTermWithAliasFifth(f.operand);
                break;
            case 361:
                s = CreateTermWithAliasNineteenth(f.operand);
                break;
            case 362:
                s = CreateTermWithAliasSixteenth(f.operand);
                break;
            case 363:
                s = CreateTermWithAliasEighteenth(f.operand);
                break;
            case 364:
                s = CreateTermWithAliasNinth(f.operand);
                break;
            case 365:
                s = CreateTermWithAliasTenth(f.operand);
                break;
            case 366:
                s = CreateTermWithAliasThirteenth(f.operand);
                break;
            case 367:
                s = CreateTermWithAliasFourteenth(f.operand);
                break;
            case 368:
                s = CreateTermWithAliasThird(f.operand);
                break;
            // CreateTermFromColumnUnqualified at 369 and CreateTermFromColumn at 423 are distinct
            // methods, one closing each of the two term runs. Which one runs depends only on which
            // of these two codes the descriptor carries.
            case 369:
                s = CreateTermFromColumnUnqualified(f.operand);
                break;
            // CreateColumnReferenceCopy, Third and Fifth take codes 370 to 372. The plain one,
            // Second, Fourth and WithAlias take 424 to 427. As with the alias families, the
            // ordinals are split between the two runs rather than following the code order.
            case 370:
                s = CreateColumnReferenceCopy(f.operand);
                break;
            case 371:
                s = CreateColumnReferenceThird(f.operand);
                break;
            case 372:
                s = CreateColumnReferenceFifth(f.operand);
                break;
            case 373:
                s = CreateProjection(f.operand);
                break;
            case 374:
                s = BuildAndFilter(f.operand);
                break;
            case 375:
                s = BuildOrFilter(f.operand);
                break;
            case 376:
                s = BuildFilter(f.operand);
                break;
            case 377:
                s = ReturnTrueValue(f.operand);
                break;
            case 378:
                s = ReturnFalseValue(f.operand);
                break;
            case 379:
                s = BuildPredicate(f.operand);
                break;
            case 380:
                s = BuildPredicateAlt(f.operand);
                break;
            case 381:
                s = BuildPredicateThird(f.operand);
                break;
            case 382:
                s = BuildPredicateFourth(f.operand);
                break;
            case 383:
                s = BuildPredicateFifth(f.operand);
                break;
            case 384:
                s = BuildPredicateSixth(f.operand);
                break;
            case 385:
                s = CreateScriptCommand(f.operand);
                break;
            case 386:
                s = BuildPredicateWrappedSecond(f.operand);
                break;
            case 387:
                s = BuildPredicateWrappedThird(f.operand);
                break;
            case 388:
                s = BuildPredicateWrapped(f.operand);
                break;
            case 389:
                s = BuildPredicateEight(f.operand);
                break;
            case 390:
                s = BuildPredicateNine(f.operand);
                break;
            case 391:
                s = BuildPredicateSeven(f.operand);
                break;
            case 392:
                s = BuildCompareNode(f.operand);
                break;
            case 393:
                s = BuildCompareExtended(f.operand);
                break;
            case 394:
                s = BuildNegatedCompare(f.operand);
                break;
            case 395:
                s = BuildJoinOn(f.operand);
                break;
            case 396:
                s = BuildJoinOnSelect(f.operand);
                break;
            case 397:
                s = BuildInCheck(f.operand);
                break;
            case 398:
                s = BuildExistsCheck(f.operand);
                break;
            case 399:
                s = BuildPredicateNodeArg(f.operand);
                break;
            case 400:
                s = CreateScriptCommandWithoutText(f.operand);
                break;
            // ReduceTriple, ReducePairNullable, CreateScriptNodeList and CreateExpressionList sit
            // at 401 to 404, between the end of the 50-offset Build run and the second alias run.
            // They take no part in either pattern.
            case 401:
                s = ReduceTriple(f.operand);
                break;
            case 402:
                s = ReducePairNullable(f.operand);
                break;
            case 403:
                s = CreateScriptNodeList(f.operand);
                break;
            case 404:
                s = CreateExpressionList(f.operand);
                break;
            case 405:
                s = CreateExpressionWithAlias(f.operand);
                break;
            case 406:
                s = CreateExpressionWithAliasSecond(f.operand);
                break;
            case 407:
                s = CreateExpressionWithAliasSixth(f.operand);
                break;
            case 408:
                s = CreateExpressionWithAliasFifth(f.operand);
                break;
            case 409:
                s = CreateExpressionWithAliasFourth(f.operand);
                break;
            case 410:
                s = CreateExpressionWithAliasEighth(f.operand);
                break;
            case 411:
                s = CreateExpressionWithAliasTwelfth(f.operand);
                break;
            case 412:
                s = CreateExpressionFromNode(f.operand);
                break;
            case 413:
                s = CreateTermWithAlias(f.operand);
                break;
            case 414:
                s = CreateTermWithAliasFourth(f.operand);
                break;
            case 415:
                s = CreateTermWithAliasFifteenth(f.operand);
                break;
            case 416:
                s = CreateTermWithAliasSixth(f.operand);
                break;
            case 417:
                s = CreateTermWithAliasSeventeenth(f.operand);
                break;
            case 418:
                s = CreateTermWithAliasSeventh(f.operand);
                break;
            case 419:
                s = CreateTermWithAliasEighth(f.operand);
                break;
            case 420:
                s = CreateTermWithAliasEleventh(f.operand);
                break;
            case 421:
                s = CreateTermWithAliasTwelfth(f.operand);
                break;
            case 422:
                s = CreateTermWithAliasCopy(f.operand);
                break;
            case 423:
                s = CreateTermFromColumn(f.operand);
                break;
            case 424:
                s = CreateColumnReference(f.operand);
                break;
            case 425:
                s = CreateColumnReferenceSecond(f.operand);
                break;
            case 426:
                s = CreateColumnReferenceFourth(f.operand);
                break;
            case 427:
                s = CreateColumnReferenceWithAlias(f.operand);
                break;
            case 428:
                s = ReduceRule428(f.operand);
                break;
            case 429:
                s = ReduceRule429(f.operand);
                break;
            case 430:
                s = ReduceRule430(f.operand);
                break;
            // BuildJoinDefault, BuildJoinFirst, BuildJoinSecond and BuildNullJoin take codes 431
            // to 434. BuildSource2, BuildNullRef, CreateFromClause and CreateJoinClause follow at
            // 435 to 438.
            case 431:
                s = BuildJoinDefault(f.operand);
                break;
            case 432:
                s = BuildJoinFirst(f.operand);
                break;
            case 433:
                s = BuildJoinSecond(f.operand);
                break;
            case 434:
                s = BuildNullJoin(f.operand);
                break;
            case 435:
                s = BuildSource2(f.operand);
                break;
            case 436:
                s = BuildNullRef(f.operand);
                break;
            case 437:
                s = CreateFromClause(f.operand);
                break;
            case 438:
                s = CreateJoinClause(f.operand);
                break;
            // The PassThroughFirst family is spread over 439 (plain), 440 (Copy), 442 (Second),
            // 444 (Third), 455 (2), 464 (Fourth), 465 (Fifth) and 483 (Sixth), with other handlers
            // in the gaps between. PassThroughFirst2 and PassThroughFirstSecond are different
            // methods despite their similar endings.
            case 439:
                s = PassThroughFirst(f.operand);
                break;
            case 440:
                s = PassThroughFirstCopy(f.operand);
                break;
            case 441:
                s = CreatePredicate(f.operand);
                break;
            case 442:
                s = PassThroughFirstSecond(f.operand);
                break;
            case 443:
                s = CreateTableSource(f.operand);
                break;
            case 444:
                s = PassThroughFirstThird(f.operand);
                break;
            case 445:
                s = CreateProjectionFromItem(f.operand);
                break;
            // CreateSelectItem and CreateSelectItemCopy are at 446 and 448, with ReturnNothing at
            // 447 between them. ReturnNothingCopy follows at 449 and ReturnNothingSecond at 461,
            // so each nothing-named handler has its own code.
            case 446:
                s = CreateSelectItem(f.operand);
                break;
            case 447:
                s = ReturnNothing(f.operand);
                break;
            case 448:
                s = CreateSelectItemCopy(f.operand);
                break;
            case 449:
                s = ReturnNothingCopy(f.operand);
                break;
            case 450:
                s = ReturnSecondNode(f.operand);
                break;
            case 451:
                s = ReturnNullHaving(f.operand);
                break;
            // ReturnAllRowsMessage and ReturnPreviousRowsMessage at 452 and 453 sit apart from the
            // row-limit builders at 458 to 460 that carry AllRows and PreviousRows in their names.
            // They are separate codes reaching separate handlers.
            case 452:
                s = ReturnAllRowsMessage(f.operand);
                break;
            case 453:
                s = ReturnPreviousRowsMessage(f.operand);
                break;
            case 454:
                s = BuildReferenceAlt(f.operand);
                break;
            case 455:
                s = PassThroughFirst2(f.operand);
                break;
            case 456:
                s = BuildAliasedItem(f.operand);
                break;
            case 457:
                s = ReturnSecondItem(f.operand);
                break;
            case 458:
                s = CreateRowLimit(f.operand);
                break;
            case 459:
                s = CreateRowLimitPreviousRows(f.operand);
                break;
            case 460:
                s = CreateRowLimitAllRows(f.operand);
                break;
            case 461:
                s = ReturnNothingSecond(f.operand);
                break;
            case 462:
                s = ReturnRowsScope(f.operand);
                break;
            case 463:
                s = ReturnRangeScope(f.operand);
                break;
            case 464:
                s = PassThroughFirstFourth(f.operand);
                break;
            case 465:
                s = PassThroughFirstFifth(f.operand);
                break;
            // CreateOffsetUnbounded, CreateOffsetWithCount and CreateOffsetAll take 466 to 468.
            // CreateRange and CreateWindow follow at 469 and 470, after ReturnRowsScope and
            // ReturnRangeScope at 462 and 463.
            case 466:
                s = CreateOffsetUnbounded(f.operand);
                break;
            case 467:
                s = CreateOffsetWithCount(f.operand);
                break;
            case 468:
                s = CreateOffsetAll(f.operand);
                break;
            case 469:
                s = CreateRange(f.operand);
                break;
            case 470:
                s = CreateWindow(f.operand);
                break;
            // CreateWildcard and CreateParameter sit at 471 and 472. The four ReturnValue handlers
            // directly after them, at 473 to 476, do follow ordinal order: First, Second, Third,
            // Fourth.
            case 471:
                s = CreateWildcard(f.operand);
                break;
            case 472:
                s = CreateParameter(f.operand);
                break;
            case 473:
                s = ReturnValueFirst(f.operand);
                break;
            case 474:
                s = ReturnValueSecond(f.operand);
                break;
            case 475:
                s = ReturnValueThird(f.operand);
                break;
            case 476:
                s = ReturnValueFourth(f.operand);
                break;
            // CreateGrouping, CreateGroupingSingle, CreateGroupingPaired, CreateGroupingFromList,
            // CreateGroupingFromListReversed and CreateGroupingPairsFromList take six consecutive
            // codes, 477 to 482.
            case 477:
                s = CreateGrouping(f.operand);
                break;
            case 478:
                s = CreateGroupingSingle(f.operand);
                break;
            case 479:
                s = CreateGroupingPaired(f.operand);
                break;
            case 480:
                s = CreateGroupingFromList(f.operand);
                break;
            case 481:
                s = CreateGroupingFromListReversed(f.operand);
                break;
            case 482:
                s = CreateGroupingPairsFromList(f.operand);
                break;
            case 483:
                s = PassThroughFirstSixth(f.operand);
                break;
            case 484:
                s = BuildEmpty(f.operand);
                break;
            case 485:
                s = BuildQueryAppend(f.operand);
                break;
            case 486:
                s = BuildQuery(f.operand);
                break;
            case 487:
                s = BuildPredicate2(f.operand);
                break;
            case 488:
                s = BuildPredicateReversed(f.operand);
                break;
            case 489:
                s = Unwrap(f.operand);
                break;
            case 490:
                s = BuildNothing(f.operand);
                break;
            case 491:
                s = BuildTableSource(f.operand);
                break;
            case 492:
                s = BuildAliasedTableSource(f.operand);
                break;
            // BuildSimpleFunctionCall, BuildFunctionCall and BuildFunctionCallWithArgs take 493 to
            // 495. ReduceFunctionCall at 861 is a separate handler for a different code.
            case 493:
                s = BuildSimpleFunctionCall(f.operand);
                break;
            case 494:
                s = BuildFunctionCall(f.operand);
                break;
            case 495:
                s = BuildFunctionCallWithArgs(f.operand);
                break;
            case 496:
                s = ReduceRule496(f.operand);
                break;
            case 497:
                s = ReduceRule497(f.operand);
                break;
            case 498:
                s = ReduceRule498(f.operand);
                break;
            case 499:
                s = ReduceRule499(f.operand);
                break;
            case 500:
                s = ReduceRule500(f.operand);
                break;
            // BuildIif, BuildSumIf, BuildMaxIf, BuildMinIf, BuildCountIf and BuildAvgIf take
            // consecutive codes 501 to 506, directly after the ReduceRule run at 496 to 500.
            case 501:
                s = BuildIif(f.operand);
                break;
            case 502:
                s = BuildSumIf(f.operand);
                break;
            case 503:
                s = BuildMaxIf(f.operand);
                break;
            case 504:
                s = BuildMinIf(f.operand);
                break;
            case 505:
                s = BuildCountIf(f.operand);
                break;
            case 506:
                s = BuildAvgIf(f.operand);
                break;
            // Code 507 calls ReadValue again with the operand. If the operand's declared type is
            // ValueDescriptor, this is the same method, and the nested descriptor is dispatched on
            // its own code. If not, C# binds whichever ReadValue overload matches that type.
            // Nothing in this method limits how deep such chains nest, so each nested level adds a
            // stack frame.
            case 507:
                s = ReadValue(f.operand);
                break;
            case 508:
                s = Passthrough(f.operand);
                break;
            // BuildEmptyText, BuildCreateStatement and BuildNullNode take 509 to 511, followed by
            // the selection and column-list handlers at 512 to 516.
            case 509:
                s = BuildEmptyText(f.operand);
                break;
            case 510:
                s = BuildCreateStatement(f.operand);
                break;
            case 511:
                s = BuildNullNode(f.operand);
                break;
            case 512:
                s = BuildSelectionList(f.operand);
                break;
            case 513:
                s = BuildColumnList2(f.operand);
                break;
            case 514:
                s = BuildEmptyColumnList(f.operand);
                break;
            case 515:
                s = BuildDistinctSelection(f.operand);
                break;
            case 516:
                s = BuildSelection(f.operand);
                break;
            case 517:
                s = BuildOrderBy(f.operand);
                break;
            case 518:
                s = BuildOrderItem(f.operand);
                break;
            case 519:
                s = BuildNullSelection(f.operand);
                break;
            // BuildColumnAssign and BuildColumnAssignMulti are at 520 and 521. BuildValueAssign at
            // 524 and BuildUpsert at 525 come after PassThroughSecond and ReturnNullE at 522 and
            // 523.
            case 520:
                s = BuildColumnAssign(f.operand);
                break;
            case 521:
                s = BuildColumnAssignMulti(f.operand);
                break;
            case 522:
                s = PassThroughSecond(f.operand);
                break;
            case 523:
                s = ReturnNullE(f.operand);
                break;
            case 524:
                s = BuildValueAssign(f.operand);
                break;
            case 525:
                s = BuildUpsert(f.operand);
                break;
            case 526:
                s = ReduceRule526(f.operand);
                break;
            case 527:
                s = BuildUpdateSetClause(f.operand);
                break;
            case 528:
                s = BuildInsertStatement(f.operand);
                break;
            case 529:
                s = BuildStatementFromSecond(f.operand);
                break;
            case 530:
                s = BuildStatementFromFirst(f.operand);
                break;
            // ReduceRule531 to ReduceRule541 form an unbroken run of eleven codes. They are
            // bracketed by BuildStatementFromFirst at 530 and BuildMergeOn at 542, and each keeps
            // the code-equals-suffix rule.
            case 531:
                s = ReduceRule531(f.operand);
                break;
            case 532:
                s = ReduceRule532(f.operand);
                break;
            case 533:
                s = ReduceRule533(f.operand);
                break;
            case 534:
                s = ReduceRule534(f.operand);
                break;
            case 535:
                s = ReduceRule535(f.operand);
                break;
            case 536:
                s = ReduceRule536(f.operand);
                break;
            case 537:
                s = ReduceRule537(f.operand);
                break;
            case 538:
                s = ReduceRule538(f.operand);
                break;
            case 539:
                s = ReduceRule539(f.operand);
                break;
            case 540:
                s = ReduceRule540(f.operand);
                break;
            case 541:
                s = ReduceRule541(f.operand);
                break;
            // BuildMergeOn, BuildUpdateStatement, the two BuildFromItem variants and
            // BuildMergeStatement take 542 to 546. BuildFromItemWithAlias comes before
            // BuildFromItemNoAlias.
            case 542:
                s = BuildMergeOn(f.operand);
                break;
            case 543:
                s = BuildUpdateStatement(f.operand);
                break;
            case 544:
                s = BuildFromItemWithAlias(f.operand);
                break;
            case 545:
                s = BuildFromItemNoAlias(f.operand);
                break;
            case 546:
                s = BuildMergeStatement(f.operand);
                break;
            // From 547 to 555 the table alternates between a builder and a ReturnNull handler.
            // BuildColumnDef, BuildPath, BuildConstraint, BuildIndexDef and BuildCheck sit at 547,
            // 549, 551, 553 and 555, and ReturnNullA to ReturnNullD fill 548, 550, 552 and 554 in
            // letter order.
            case 547:
                s = BuildColumnDef(f.operand);
                break;
            case 548:
                s = ReturnNullA(f.operand);
                break;
            case 549:
                s = BuildPath(f.operand);
                break;
            case 550:
                s = ReturnNullB(f.operand);
                break;
            case 551:
                s = BuildConstraint(f.operand);
                break;
            case 552:
                s = ReturnNullC(f.operand);
                break;
            case 553:
                s = BuildIndexDef(f.operand);
                break;
            case 554:
                s = ReturnNullD(f.operand);
                break;
            case 555:
                s = BuildCheck(f.operand);
                break;
            case 556:
                s = BuildEmptyNode(f.operand);
                break;
            case 557:
                s = BuildTableStatement(f.operand);
                break;
            // The kind handlers at 558 to 562 (DeleteInsert, TruncateInsert, UpdateHistory,
            // UpdateAll, MergeAll) line up with the mode handlers at 566 to 570, 8 codes later and
            // in the same order. For example, BuildDeleteInsertKind is at 558 and
            // BuildDeleteInsertMode at 566. BuildUpdateMode, BuildMergeMode and BuildInsertMode at
            // 563 to 565 have no kind counterpart.
            case 558:
                s = BuildDeleteInsertKind(f.operand);
                break;
            case 559:
                s = BuildTruncateInsertKind(f.operand);
                break;
            case 560:
                s = BuildUpdateHistoryKind(f.operand);
                break;
            case 561:
                s = BuildUpdateAllKind(f.operand);
                break;
            case 562:
                s = BuildMergeAllKind(f.operand);
                break;
            case 563:
                s = BuildUpdateMode(f.operand);
                break;
            case 564:
                s = BuildMergeMode(f.operand);
                break;
            case 565:
                s = BuildInsertMode(f.operand);
                break;
            case 566:
                s = BuildDeleteInsertMode(f.operand);
                break;
            case 567:
                s = BuildTruncateInsertMode(f.operand);
                break;
            case 568:
                s = BuildUpdateHistoryMode(f.operand);
                break;
            case 569:
                s = BuildUpdateAllMode(f.operand);
                break;
            case 570:
                s = BuildMergeAllMode(f.operand);
                break;
            // BuildLookupText at 571 is separate from BuildLookupTextOne and BuildLookupTextTwo at
            // 199 and 200. BuildEmptyMode at 572 closes the mode run.
            case 571:
                s = BuildLookupText(f.operand);
                break;
            case 572:
                s = BuildEmptyMode(f.operand);
                break;
            // Codes 573 to 580 reach the table-definition handlers, with empty forms alternating
            // in: BuildNodesFromSource and BuildEmptyNodes at 574 and 575, and
            // BuildTableFromSource and BuildEmptyTable at 576 and 577.
            case 573:
                s = BuildTableDefinition(f.operand);
                break;
            case 574:
                s = BuildNodesFromSource(f.operand);
                break;
            case 575:
                s = BuildEmptyNodes(f.operand);
                break;
            case 576:
                s = BuildTableFromSource(f.operand);
                break;
            case 577:
                s = BuildEmptyTable(f.operand);
                break;
            case 578:
                s = BuildGroup(f.operand);
                break;
            case 579:
                s = BuildGroupWithFlag(f.operand);
                break;
            case 580:
                s = BuildNullTable(f.operand);
                break;
            // The options handlers at 581 to 589 group by count word. One, Two and Three each have
            // a WithSource form next to them, except One, which sits beside
            // BuildOptionsWithTargetKind at 585. BuildOptionsThreeFalse at 589 is a third Three
            // variant, and BuildEmptyOptions at 582 sits inside the run.
            case 581:
                s = BuildOptionsWithSource(f.operand);
                break;
            case 582:
                s = BuildEmptyOptions(f.operand);
                break;
            case 583:
                s = BuildOptionsTwoWithSource(f.operand);
                break;
            case 584:
                s = BuildOptionsTwo(f.operand);
                break;
            case 585:
                s = BuildOptionsWithTargetKind(f.operand);
                break;
            case 586:
                s = BuildOptionsOne(f.operand);
                break;
            case 587:
                s = BuildOptionsThreeWithSource(f.operand);
                break;
            case 588:
                s = BuildOptionsThree(f.operand);
                break;
            case 589:
                s = BuildOptionsThreeFalse(f.operand);
                break;
            case 590:
                s = BuildNullTag(f.operand);
                break;
            case 591:
                s = BuildNullModifier(f.operand);
                break;
            // BuildStrategyWrapper and BuildStrategy take 592 and 593. CollectStrategies and
            // CreateStrategyList follow later at 606 and 607, so strategy handling spans two
            // separate blocks of codes.
            case 592:
                s = BuildStrategyWrapper(f.operand);
                break;
            case 593:
                s = BuildStrategy(f.operand);
                break;
            case 594:
                s = BuildKeyword(f.operand);
                break;
            case 595:
                s = Passthrough2(f.operand);
                break;
            case 596:
                s = PassthroughSecond2(f.operand);
                break;
            // BuildPairs, BuildWrapper, BuildPairWithKind and BuildPair take 597 to 600, with the
            // plural form first.
            case 597:
                s = BuildPairs(f.operand);
                break;
            case 598:
                s = BuildWrapper(f.operand);
                break;
            case 599:
                s = BuildPairWithKind(f.operand);
                break;
            case 600:
                s = BuildPair(f.operand);
                break;
            // BuildSourceWithJoins and BuildSourceWithModifier at 601 and 602 are followed by
            // BuildModifier, BuildModifierWithSpec and BuildModifierWithScope at 603 to 605.
            // BuildNullModifier sits apart at 591.
            case 601:
                s = BuildSourceWithJoins(f.operand);
                break;
            case 602:
                s = BuildSourceWithModifier(f.operand);
                break;
            case 603:
                s = BuildModifier(f.operand);
                break;
            case 604:
                s = BuildModifierWithSpec(f.operand);
                break;
            case 605:
                s = BuildModifierWithScope(f.operand);
                break;
            case 606:
                s = CollectStrategies(f.operand);
                break;
            case 607:
                s = CreateStrategyList(f.operand);
                break;
            case 608:
                s = BuildDistinct(f.operand);
                break;
            case 609:
                s = BuildSubqueryOption(f.operand);
                break;
            case 610:
                s = BuildColumnListItem(f.operand);
                break;
            case 611:
                s = ReduceRule611(f.operand);
                break;
            case 612:
                s = ReduceRule612(f.operand);
                break;
            // BuildTextNode, BuildGrouping and BuildSelectOptions take 613 to 615, followed by the
            // ReturnTrue04 and ReturnFalse04 pair at 616 and 617.
            case 613:
                s = BuildTextNode(f.operand);
                break;
            case 614:
                s = BuildGrouping(f.operand);
                break;
            case 615:
                s = BuildSelectOptions(f.operand);
                break;
            case 616:
                s = ReturnTrue04(f.operand);
                break;
            case 617:
                s = ReturnFalse04(f.operand);
                break;
            case 618:
                s = BuildSourceNode(f.operand);
                break;
            // PassThroughZeroA and PassThroughZeroB at 619 and 620 are distinct handlers, followed
            // by PassThroughSecondAlt at 621 and ReturnNullG at 622.
            case 619:
                s = PassThroughZeroA(f.operand);
                break;
            case 620:
                s = PassThroughZeroB(f.operand);
                break;
            case 621:
                s = PassThroughSecondAlt(f.operand);
                break;
            case 622:
                s = ReturnNullG(f.operand);
                break;
            case 623:
                s = BuildIdentifier2(f.operand);
                break;
            case 624:
                s = BuildKeyword2(f.operand);
                break;
            case 625:
                s = ReduceRule625(f.operand);
                break;
            case 626:
                s = ReduceRule626(f.operand);
                break;
            case 627:
                s = ReduceRule627(f.operand);
                break;
            case 628:
                s = ReduceRule628(f.operand);
                break;
            case 629:
                s = ReduceRule629(f.operand);
                break;
            case 630:
                s = ReduceRule630(f.operand);
                break;
            case 631:
                s = ReduceRule631(f.operand);
                break;
            // BuildSubquerySequence, BuildSubquery and BuildEmptySubquery take 632 to 634. The
            // other subquery entries are elsewhere: BuildSubqueryDistinct at 20,
            // BuildSubqueryOption at 609, BuildSubqueryHolder at 643 and ReduceSubqueryExpression
            // at 887.
            case 632:
                s = BuildSubquerySequence(f.operand);
                break;
            case 633:
                s = BuildSubquery(f.operand);
                break;
            case 634:
                s = BuildEmptySubquery(f.operand);
                break;
            case 635:
                s = BuildSourceDefault(f.operand);
                break;
            case 636:
                s = BuildSource3(f.operand);
                break;
            // ReduceTrue, ReduceTrueAlternate and ReduceFalse take 637 to 639, so two different
            // true-named handlers precede the single false one. ReduceTrueB and ReduceFalseB are a
            // separate pair at 240 and 241.
            case 637:
                s = ReduceTrue(f.operand);
                break;
            case 638:
                s = ReduceTrueAlternate(f.operand);
                break;
            case 639:
                s = ReduceFalse(f.operand);
                break;
            // GetKeywordC and GetKeywordD are at 640 and 641, and GetEmptyText at 642 is distinct
            // from GetEmptyTextAlt at 751.
            case 640:
                s = GetKeywordC(f.operand);
                break;
            case 641:
                s = GetKeywordD(f.operand);
                break;
            case 642:
                s = GetEmptyText(f.operand);
                break;
            case 643:
                s = BuildSubqueryHolder(f.operand);
                break;
            case 644:
                s = ReturnNullH(f.operand);
                break;
            case 645:
                s = BuildOrdering(f.operand);
                break;
            case 646:
                s = BuildAliasedOption(f.operand);
                break;
            case 647:
                s = BuildColumnDefFull(f.operand);
                break;
            case 648:
                s = BuildColumnDefShort(f.operand);
                break;
            // BuildAtNode and BuildAtNull take 649 and 650, followed by ReduceRule651 and
            // ReduceRule652.
            case 649:
                s = BuildAtNode(f.operand);
                break;
            case 650:
                s = BuildAtNull(f.operand);
                break;
            case 651:
                s = ReduceRule651(f.operand);
                break;
            case 652:
                s = ReduceRule652(f.operand);
                break;
            // Codes 653 to 664 reach ordering, select, from and expression-list reducers, ending
            // with ReducePassSecondG at 663 and ReduceNullH at 664.
            case 653:
                s = BuildOrderClause(f.operand);
                break;
            case 654:
                s = ReduceOrderedExpression(f.operand);
                break;
            case 655:
                s = ReduceSelectExpression(f.operand);
                break;
            case 656:
                s = ReduceFromClause(f.operand);
                break;
            case 657:
                s = ReduceNullG(f.operand);
                break;
            case 658:
                s = ReduceExpressionListAll(f.operand);
                break;
            case 659:
                s = ReduceExpressionListAgain(f.operand);
                break;
            case 660:
                s = ReduceTableRef(f.operand);
                break;
            case 661:
                s = ReduceExpressionPair(f.operand);
                break;
            case 662:
                s = ReduceExpressionSingle(f.operand);
                break;
            case 663:
                s = ReducePassSecondG(f.operand);
                break;
            case 664:
                s = ReduceNullH(f.operand);
                break;
            // ReduceRule665 to ReduceRule679 form an unbroken run of fifteen codes, followed by
            // BuildCondition at 680.
            case 665:
                s = ReduceRule665(f.operand);
                break;
            case 666:
                s = ReduceRule666(f.operand);
                break;
            case 667:
                s = ReduceRule667(f.operand);
                break;
            case 668:
                s = ReduceRule668(f.operand);
                break;
            case 669:
                s = ReduceRule669(f.operand);
                break;
            case 670:
                s = ReduceRule670(f.operand);
                break;
            case 671:
                s = ReduceRule671(f.operand);
                break;
            case 672:
                s = ReduceRule672(f.operand);
                break;
            case 673:
                s = ReduceRule673(f.operand);
                break;
            case 674:
                s = ReduceRule674(f.operand);
                break;
            case 675:
                s = ReduceRule675(f.operand);
                break;
            case 676:
                s = ReduceRule676(f.operand);
                break;
            case 677:
                s = ReduceRule677(f.operand);
                break;
            case 678:
                s = ReduceRule678(f.operand);
                break;
            case 679:
                s = ReduceRule679(f.operand);
                break;
            // BuildSourceWithOwner and BuildSourceWithOwnerAndOrdinal take 681 and 682. BuildOwner
            // sits apart at 693.
            case 680:
                s = BuildCondition(f.operand);
                break;
            case 681:
                s = BuildSourceWithOwner(f.operand);
                break;
            case 682:
                s = BuildSourceWithOwnerAndOrdinal(f.operand);
                break;
            case 683:
                s = BuildExpressionSequence(f.operand);
                break;
            case 684:
                s = BuildExpressionList(f.operand);
                break;
            case 685:
                s = ReduceKeywordFirst(f.operand);
                break;
            case 686:
                s = ReduceRule686(f.operand);
                break;
            case 687:
                s = ReduceRule687(f.operand);
                break;
            // BuildWhereClause at 688 differs from BuildWhere at 311, and BuildFromClause at 691
            // differs from CreateFromClause at 437 and ReduceFromClause at 656. Each is a
            // different method, chosen by its code.
            case 688:
                s = BuildWhereClause(f.operand);
                break;
            case 689:
                s = BuildAlias(f.operand);
                break;
            case 690:
                s = BuildFromSequence(f.operand);
                break;
            case 691:
                s = BuildFromClause(f.operand);
                break;
            case 692:
                s = BuildTableRef(f.operand);
                break;
            case 693:
                s = BuildOwner(f.operand);
                break;
            case 694:
                s = BuildJoin2(f.operand);
                break;
            case 695:
                s = BuildJoinWithCondition(f.operand);
                break;
            case 696:
                s = GetKeywordB(f.operand);
                break;
            case 697:
                s = GetKeywordA(f.operand);
                break;
            // Several handlers come as a Sequence form followed by a single form at the next code:
            // BuildReferenceSequence and BuildReference at 181 and 182, BuildSubquerySequence and
            // BuildSubquery at 632 and 633, BuildExpressionSequence and BuildExpressionList at 683
            // and 684, BuildFromSequence and BuildFromClause at 690 and 691,
            // BuildInsertTargetSequence and BuildInsertTarget here at 698 and 699, and
            // BuildObjectSequence and BuildObjectNode at 717 and 718.
            case 698:
                s = BuildInsertTargetSequence(f.operand);
                break;
            case 699:
                s = BuildInsertTarget(f.operand);
                break;
            case 700:
                s = BuildEmptyValues(f.operand);
                break;
            case 701:
                s = BuildInsertTargetSimple(f.operand);
                break;
            case 702:
                s = BuildInsertTargetAliased(f.operand);
                break;
            case 703:
                s = BuildSelectStatement(f.operand);
                break;
            case 704:
                s = BuildSelectStatementAlt(f.operand);
                break;
            case 705:
                s = BuildScalarOption(f.operand);
                break;
            case 706:
                s = ReturnNullJ(f.operand);
                break;
            case 707:
                s = BuildScalar(f.operand);
                break;
            case 708:
                s = ReturnNullI(f.operand);
                break;
            case 709:
                s = ReduceRule709(f.operand);
                break;
            // GetCreateModeCreateOrAlter, GetCreateModeCreateOrReplace and GetCreateModeCreate
            // take 710 to 712, one handler per create-mode name.
            case 710:
                s = GetCreateModeCreateOrAlter(f.operand);
                break;
            case 711:
                s = GetCreateModeCreateOrReplace(f.operand);
                break;
            case 712:
                s = GetCreateModeCreate(f.operand);
                break;
            case 713:
                s = ReduceRule713(f.operand);
                break;
            case 714:
                s = ReduceRule714(f.operand);
                break;
            case 715:
                s = ReturnTrue2(f.operand);
                break;
            case 716:
                s = ReturnFalse2(f.operand);
                break;
            case 717:
                s = BuildObjectSequence(f.operand);
                break;
            case 718:
                s = BuildObjectNode(f.operand);
                break;
            case 719:
                s = BuildObjectWithIndexDef(f.operand);
                break;
            case 720:
                s = BuildObjectWithKind(f.operand);
                break;
            case 721:
                s = BuildCreateNodeAlias(f.operand);
                break;
            case 722:
                s = BuildCreateNode(f.operand);
                break;
            case 723:
                s = ReduceRule723(f.operand);
                break;
            case 724:
                s = BuildCreateOptions(f.operand);
                break;
            case 725:
                s = BuildCreateOptionsAlt(f.operand);
                break;
            // BuildIndexDefNode and BuildIndexDefFull are at 726 and 727, separate from
            // BuildIndexDef at 553 and BuildObjectWithIndexDef at 719.
            case 726:
                s = BuildIndexDefNode(f.operand);
                break;
            case 727:
                s = BuildIndexDefFull(f.operand);
                break;
            case 728:
                s = BuildListNodeSequence(f.operand);
                break;
            case 729:
                s = BuildIndexNode(f.operand);
                break;
            // BuildListNodeA to BuildListNodeE take 730 to 734 in letter order, after
            // BuildListNodeSequence at 728 and BuildIndexNode at 729.
            case 730:
                s = BuildListNodeA(f.operand);
                break;
            case 731:
                s = BuildListNodeB(f.operand);
                break;
            case 732:
                s = BuildListNodeC(f.operand);
                break;
            case 733:
                s = BuildListNodeD(f.operand);
                break;
            case 734:
                s = BuildListNodeE(f.operand);
                break;
            // BuildLiteralB comes before BuildLiteralA, at 735 and 736. BuildRangeB,
            // BuildRangeFull and BuildRangeA follow at 737 to 739, so in both families the A form
            // is not first.
            case 735:
                s = BuildLiteralB(f.operand);
                break;
            case 736:
                s = BuildLiteralA(f.operand);
                break;
            case 737:
                s = BuildRangeB(f.operand);
                break;
            case 738:
                s = BuildRangeFull(f.operand);
                break;
            case 739:
                s = BuildRangeA(f.operand);
                break;
            // NegateIntValue, ToIntPlain and ToIntValue take 740 to 742. Code 743 reaches
            // ForwardFirstChild12, one of the three ForwardFirstChild handlers placed outside the
            // blocks at 23 to 134.
            case 740:
                s = NegateIntValue(f.operand);
                break;
            case 741:
                s = ToIntPlain(f.operand);
                break;
            case 742:
                s = ToIntValue(f.operand);
                break;
            case 743:
                s = ForwardFirstChild12(f.operand);
                break;
            case 744:
                s = ReturnNull05(f.operand);
                break;
            case 745:
                s = ReduceRule745(f.operand);
                break;
            case 746:
                s = ReduceRule746(f.operand);
                break;
            // GetTextA to GetTextD take 747 to 750 in letter order, followed by GetEmptyTextAlt at
            // 751 and PassThroughThird at 752.
            case 747:
                s = GetTextA(f.operand);
                break;
            case 748:
                s = GetTextB(f.operand);
                break;
            case 749:
                s = GetTextC(f.operand);
                break;
            case 750:
                s = GetTextD(f.operand);
                break;
            case 751:
                s = GetEmptyTextAlt(f.operand);
                break;
            case 752:
                s = PassThroughThird(f.operand);
                break;
            case 753:
                s = BuildEmptyStatement(f.operand);
                break;
            case 754:
                s = ReduceRule754(f.operand);
                break;
            case 755:
                s = ReduceRule755(f.operand);
                break;
            case 756:
                s = ReduceRule756(f.operand);
                break;
            case 757:
                s = ReduceRule757(f.operand);
                break;
            case 758:
                s = ReduceRule758(f.operand);
                break;
            case 759:
                s = ReduceRule759(f.operand);
                break;
            // BuildEmptyArgument at 760 breaks the ReduceRule run into 754 to 759 and 761 to 767.
            // ReturnTrue01 and ReturnFalse01 at 768 and 769 then separate it from the long run
            // that follows.
            case 760:
                s = BuildEmptyArgument(f.operand);
                break;
            case 761:
                s = ReduceRule761(f.operand);
                break;
            case 762:
                s = ReduceRule762(f.operand);
                break;
            case 763:
                s = ReduceRule763(f.operand);
                break;
            case 764:
                s = ReduceRule764(f.operand);
                break;
            case 765:
                s = ReduceRule765(f.operand);
                break;
            case 766:
                s = ReduceRule766(f.operand);
                break;
            case 767:
                s = ReduceRule767(f.operand);
                break;
            case 768:
                s = ReturnTrue01(f.operand);
                break;
            case 769:
                s = ReturnFalse01(f.operand);
                break;
            // ReduceRule770 to ReduceRule816 form the longest unbroken run in the table, 47 codes,
            // each with the suffix equal to its code.
            case 770:
                s = ReduceRule770(f.operand);
                break;
            case 771:
                s = ReduceRule771(f.operand);
                break;
            case 772:
                s = ReduceRule772(f.operand);
                break;
            case 773:
                s = ReduceRule773(f.operand);
                break;
            case 774:
                s = ReduceRule774(f.operand);
                break;
            case 775:
                s = ReduceRule775(f.operand);
                break;
            case 776:
                s = ReduceRule776(f.operand);
                break;
            case 777:
                s = ReduceRule777(f.operand);
                break;
            case 778:
                s = ReduceRule778(f.operand);
                break;
            case 779:
                s = ReduceRule779(f.operand);
                break;
            case 780:
                s = ReduceRule780(f.operand);
                break;
            case 781:
                s = ReduceRule781(f.operand);
                break;
            case 782:
                s = ReduceRule782(f.operand);
                break;
            case 783:
                s = ReduceRule783(f.operand);
                break;
            case 784:
                s = ReduceRule784(f.operand);
                break;
            case 785:
                s = ReduceRule785(f.operand);
                break;
            case 786:
                s = ReduceRule786(f.operand);
                break;
            case 787:
                s = ReduceRule787(f.operand);
                break;
            case 788:
                s = ReduceRule788(f.operand);
                break;
            case 789:
                s = ReduceRule789(f.operand);
                break;
            case 790:
                s = ReduceRule790(f.operand);
                break;
            case 791:
                s = ReduceRule791(f.operand);
                break;
            case 792:
                s = ReduceRule792(f.operand);
                break;
            case 793:
                s = ReduceRule793(f.operand);
                break;
            case 794:
                s = ReduceRule794(f.operand);
                break;
            case 795:
                s = ReduceRule795(f.operand);
                break;
            case 796:
                s = ReduceRule796(f.operand);
                break;
            case 797:
                s = ReduceRule797(f.operand);
                break;
            case 798:
                s = ReduceRule798(f.operand);
                break;
            case 799:
                s = ReduceRule799(f.operand);
                break;
            case 800:
                s = ReduceRule800(f.operand);
                break;
            case 801:
                s = ReduceRule801(f.operand);
                break;
            case 802:
                s = ReduceRule802(f.operand);
                break;
            case 803:
                s = ReduceRule803(f.operand);
                break;
            case 804:
                s = ReduceRule804(f.operand);
                break;
            case 805:
                s = ReduceRule805(f.operand);
                break;
            case 806:
                s = ReduceRule806(f.operand);
                break;
            case 807:
                s = ReduceRule807(f.operand);
                break;
            case 808:
                s = ReduceRule808(f.operand);
                break;
            case 809:
                s = ReduceRule809(f.operand);
                break;
            case 810:
                s = ReduceRule810(f.operand);
                break;
            case 811:
                s = ReduceRule811(f.operand);
                break;
            case 812:
                s = ReduceRule812(f.operand);
                break;
            case 813:
                s = ReduceRule813(f.operand);
                break;
            case 814:
                s = ReduceRule814(f.operand);
                break;
            case 815:
                s = ReduceRule815(f.operand);
                break;
            case 816:
                s = ReduceRule816(f.operand);
                break;
            // From 817 to the end, the handlers are mainly Reduce methods with descriptive names,
            // mixed with the letter-suffixed pass and null families. ReduceComment is the first of
            // them.
            case 817:
                s = ReduceComment(f.operand);
                break;
            case 818:
                s = ReducePassSecondC(f.operand);
                break;
            case 819:
                s = ReducePassSecondD(f.operand);
                break;
            case 820:
                s = ReducePassSecondB(f.operand);
                break;
            case 821:
                s = ReducePassSecond(f.operand);
                break;
            case 822:
                s = ReducePassSecondF(f.operand);
                break;
            // ReduceDeclareDatabase at 823 is followed by ReducePassFirstM and ReduceNullI.
            // BuildDeclareTable at 838 is the only Build handler in this stretch.
            case 823:
                s = ReduceDeclareDatabase(f.operand);
                break;
            case 824:
                s = ReducePassFirstM(f.operand);
                break;
            case 825:
                s = ReduceNullI(f.operand);
                break;
            case 826:
                s = ReduceDataSourceRef(f.operand);
                break;
            case 827:
                s = ReducePassFirstP(f.operand);
                break;
            case 828:
                s = ReduceNullK(f.operand);
                break;
            case 829:
                s = ReducePassThirdA(f.operand);
                break;
            case 830:
                s = ReducePassFirstK(f.operand);
                break;
            case 831:
                s = ReduceNullE(f.operand);
                break;
            // ReduceInsertList, ReduceValuesClause, ReduceSelectList and ReduceTableDefinition
            // take 832 to 835. ReduceInsertClause and ReduceInsertSource sit later at 862 and 863.
            case 832:
                s = ReduceInsertList(f.operand);
                break;
            case 833:
                s = ReduceValuesClause(f.operand);
                break;
            case 834:
                s = ReduceSelectList(f.operand);
                break;
            case 835:
                s = ReduceTableDefinition(f.operand);
                break;
            case 836:
                s = ReducePassFirstL(f.operand);
                break;
            case 837:
                s = ReduceNullF(f.operand);
                break;
            case 838:
                s = BuildDeclareTable(f.operand);
                break;
            case 839:
                s = ReduceSelectStatement(f.operand);
                break;
            case 840:
                s = ReducePassSecondI(f.operand);
                break;
            case 841:
                s = ReduceNullM(f.operand);
                break;
            case 842:
                s = ReducePassThirdB(f.operand);
                break;
            case 843:
                s = ReduceNullL(f.operand);
                break;
            case 844:
                s = ReduceColumnItemList(f.operand);
                break;
            case 845:
                s = ReduceColumnDefinitionSingle(f.operand);
                break;
            case 846:
                s = ReducePassFirstQ(f.operand);
                break;
            case 847:
                s = ReducePassFirstR(f.operand);
                break;
            case 848:
                s = ReducePassFirstS(f.operand);
                break;
            case 849:
                s = ReducePassFirstT(f.operand);
                break;
            case 850:
                s = ReducePassFirstU(f.operand);
                break;
            case 851:
                s = ReducePassFirstV(f.operand);
                break;
            case 852:
                s = ReducePassFirstW(f.operand);
                break;
            case 853:
                s = ReducePassFirstX(f.operand);
                break;
            case 854:
                s = ReduceJoinClause(f.operand);
                break;
            case 855:
                s = ReduceEmptyClause(f.operand);
                break;
            // ReducePeriodYearToDate, ReducePeriodQuarterToDate and ReducePeriodMonthToDate take
            // 856 to 858, one code per period name.
            case 856:
                s = ReducePeriodYearToDate(f.operand);
                break;
            case 857:
                s = ReducePeriodQuarterToDate(f.operand);
                break;
            case 858:
                s = ReducePeriodMonthToDate(f.operand);
                break;
            case 859:
                s = ReduceAggregateItem(f.operand);
                break;
            case 860:
                s = ReduceGroupItem(f.operand);
                break;
            case 861:
                s = ReduceFunctionCall(f.operand);
                break;
            case 862:
                s = ReduceInsertClause(f.operand);
                break;
            case 863:
                s = ReduceInsertSource(f.operand);
                break;
            case 864:
                s = ReduceIdentifier(f.operand);
                break;
            case 865:
                s = ReduceTextLiteral(f.operand);
                break;
            case 866:
                s = ReduceColumnList(f.operand);
                break;
            case 867:
                s = ReduceColumnBinding(f.operand);
                break;
            // ReduceBusinessItemList at 868 and ReduceBusinessItem at 873 are followed later by
            // ReduceBusinessItemA, C and B at 878 to 880, with C before B.
            case 868:
                s = ReduceBusinessItemList(f.operand);
                break;
            case 869:
                s = ReduceItemReference(f.operand);
                break;
            case 870:
                s = ReduceItemName(f.operand);
                break;
            case 871:
                s = ReduceOptionListFilled(f.operand);
                break;
            case 872:
                s = ReduceOptionListEmpty(f.operand);
                break;
            case 873:
                s = ReduceBusinessItem(f.operand);
                break;
            case 874:
                s = ReducePassFirstJ(f.operand);
                break;
            case 875:
                s = ReduceNullD(f.operand);
                break;
            case 876:
                s = ReducePassFirstI(f.operand);
                break;
            case 877:
                s = ReduceNullC(f.operand);
                break;
            case 878:
                s = ReduceBusinessItemA(f.operand);
                break;
            case 879:
                s = ReduceBusinessItemC(f.operand);
                break;
            case 880:
                s = ReduceBusinessItemB(f.operand);
                break;
            case 881:
                s = ReducePassThirdC(f.operand);
                break;
            case 882:
                s = ReduceNullN(f.operand);
                break;
            // ReduceHavingTermList and ReduceHavingClause take 883 and 884. ReturnNullHaving sits
            // far earlier at 451.
            case 883:
                s = ReduceHavingTermList(f.operand);
                break;
            case 884:
                s = ReduceHavingClause(f.operand);
                break;
            case 885:
                s = ReducePassFirstY(f.operand);
                break;
            case 886:
                s = ReducePassFirstZ(f.operand);
                break;
            case 887:
                s = ReduceSubqueryExpression(f.operand);
                break;
            case 888:
                s = ReduceEmptyExpression(f.operand);
                break;
            case 889:
                s = ReduceParameterItem(f.operand);
                break;
            case 890:
                s = ReduceBinaryTerm(f.operand);
                break;
            case 891:
                s = ReducePassSecondH(f.operand);
                break;
            case 892:
                s = ReduceNullJ(f.operand);
                break;
            case 893:
                s = ReduceNameLiteral(f.operand);
                break;
            case 894:
                s = ReduceTermExpression(f.operand);
                break;
            case 895:
                s = ReducePassFirstN(f.operand);
                break;
            case 896:
                s = ReducePassFirstO(f.operand);
                break;
            // ReduceValueExpressionB comes before ReduceValueExpressionA, at 897 and 898.
            // ReduceTermList and ReduceTermListAgain follow at 899 and 900.
            case 897:
                s = ReduceValueExpressionB(f.operand);
                break;
            case 898:
                s = ReduceValueExpressionA(f.operand);
                break;
            case 899:
                s = ReduceTermList(f.operand);
                break;
            case 900:
                s = ReduceTermListAgain(f.operand);
                break;
            case 901:
                s = ReduceTermWrapper(f.operand);
                break;
            case 902:
                s = ReduceExpressionWrapper(f.operand);
                break;
            // Code 903 is the highest code with a case. A code added past it needs a new case
            // here, or it falls to default and yields null.
            case 903:
                s = ReduceBinaryExpression(f.operand);
                break;
            // default covers every code outside 0 to 903, including negative ones. It leaves s at
            // null and raises nothing, so an unknown code reaches the caller as a plain null
            // result.
            default:
                break;
                #endregion
        }

        // Setting f to null drops this method's second reference to the descriptor. It does not
        // change s, which already holds the handler's result, and c still refers to the same
        // object.
        f = null;

        // s holds the result of the one handler that ran, or null if no case matched.
        return s;
    }
}
