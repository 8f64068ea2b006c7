/*
 * Splits input text into tokens by walking a state table read from a binary table reader, keeping
 * the longest prefix that ends in an accepting state. The constructor finds the end-of-input and
 * error states once, so NextToken can return them without searching. NextToken reads ahead without
 * consuming and only consumes the chosen lexeme at the end, so each call starts on fresh input.
 * TokenStack is a typed wrapper over the non-generic Stack for holding parsed tokens.
 */
using System;
using System.Collections;
using System.Collections.Generic;

namespace Sydadex.Sql
{
    /// <summary>
    /// Analizador léxico que obtiene los tokens de la entrada
    /// </summary>
    internal sealed class Tokenizer
    {
        /// <summary>
        /// Source of characters; the tokenizer looks ahead by offset and consumes only through Read
        /// or ReadInvalid.
        /// </summary>
        private LexerInput input;
        private TransitionTable transitions;
        private StateCollection states;
        /// <summary>
        /// Both stay null if no state has the matching name, and NextToken then returns a token
        /// with a null state.
        /// </summary>
        private StateNode errorState;
        private StateNode endState;
        private int initialState;

        /// <summary>
        /// Both arguments are required; the state table, state list and start index are read from
        /// the table reader once and reused for every token.
        /// </summary>
        public Tokenizer(LexerInput iter, BinaryTableReader m)
        {
            if (iter == null)
            {
                throw new ArgumentNullException(Strings.ITERATOR);
            }
            if (m == null)
            {
                throw new ArgumentNullException(Strings.AUTOMATA);
            }

            input = iter;
            transitions = m.GetTransitionTable();
            states = m.GetStates();
            initialState = m.GetInitialState();

            // The EOF state is used to mark end of input and the ERROR state as the error
            // state; if a name repeats, the last state wins.
            foreach (StateNode E in states)
            {
                // Only the EOF and ERROR names are stored; the other listed names fall through and
                // set nothing.
                switch (E.Name)
                {
                    case TokenName.EOF:
                        endState = E;
                        break;
                    case TokenName.WHITESPACE:
                        break;
                    case TokenName.COMMENT_START:
                        break;
                    case TokenName.COMMENT_LINE:
                        break;
                    case TokenName.ERROR:
                        errorState = E;
                        break;
                }
            }
        }

        /// <summary>
        /// Returns the longest match: for example, if the states reached after one and after three
        /// characters both carry a token and the fourth character has no transition, three
        /// characters are consumed and the token of the third state is returned.
        /// </summary>
        public ParseItem NextToken()
        {
            int inLast, inNext;
            char cCharAtPos;
            string strLast;
            int inValid;
            StateNode numLast;
            int matchLenLast;

            int last = initialState;
            inLast = 0;
            inValid = -1;
            matchLenLast = 0;
            // An input whose next character is '\0' is treated as ended, giving the EOF state with
            // empty text.
            cCharAtPos = input.PeekChar();
            if (cCharAtPos == '\0')
            {
                return new ParseItem(endState, string.Empty, GetLocation());
            }
            numLast = errorState;
            strLast = string.Empty;


            while (true)
            {
                // Peeks at offset inLast from the current position; nothing is consumed while the
                // automaton advances.
                cCharAtPos = input.CharAt(inLast);
                inNext = transitions.GetState(last).NextState(cCharAtPos);

                if (inNext >= 0)
                {
                    // A state with a token is accepting; its index and length are remembered so a
                    // later dead end can fall back to it.
                    if (transitions.GetState(inNext).Token != null)
                    {
                        inValid = inNext;
                        matchLenLast = inLast + 1;
                    }

                    last = inNext;
                    inLast++;
                }
                else
                {
                    // No accepting state was reached at all, so the error token takes whatever
                    // ReadInvalid consumes.
                    if (inValid == -1)
                    {
                        numLast = errorState;
                        strLast = input.ReadInvalid();
                    }
                    else
                    {
                        numLast = transitions.GetState(inValid).Token;
                        strLast = input.Read(matchLenLast);
                    }
                    break;
                }
            }
            // The location is read after the lexeme has been consumed.
            return new ParseItem(numLast, strLast, GetLocation());
        }

        public Location GetLocation()
        {
            return input.GetLocation();
        }

        public string GetLexeme()
        {
            return input.GetText();
        }
    }

    internal sealed class TokenStack : Stack
    {
        public TokenStack() : base() { }
        public void PushToken(ParseItem token) { Push(token); }
        public ParseItem PopToken() { return (ParseItem)Pop(); }
        public ParseItem PeekToken() { return (ParseItem)Peek(); }
        /// <summary>
        /// Stack enumerates from the top, so the most recent token goes to idx; the array needs
        /// Count free slots from idx.
        /// </summary>
        public void CopyTokensTo(ParseItem[] toReturnResults, int idx)
        {
            foreach (ParseItem E in this)
            {
                toReturnResults[idx] = E;
                idx++;
            }
        }
    }
}
