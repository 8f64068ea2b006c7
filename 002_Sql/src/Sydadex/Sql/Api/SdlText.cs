/*
 * Turns the serializer's text back into objects in two passes: Parse builds a tree of Node values
 * from the text, and Convert walks that tree against a wanted type, building instances by
 * reflection. ReadValue, ReadPlainValue and ReadParenthesis call each other recursively, and Parse
 * rejects any text left over after one value. A type name written before a parenthesis is looked
 * up in a name index over the loaded assemblies, which is rebuilt when the assembly count changes.
 * The index and the cache of concrete types share one lock. Text the grammar doesn't know becomes
 * a string literal, and its Raw text can then build an expression.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Text.RegularExpressions;

namespace Sydadex.Sql {
    /// <summary>
    /// Reads back the text SydadexSerialize writes: NULL, 'text', numbers, True/False, lists
    /// "(a, b)", dictionaries "(name = value, ...)" and objects "NAME (Property = value, ...)",
    /// NAME being the SDL name of the type (or of the interface that carries it) or, for a plain
    /// object, the full name of its class. A value in another form (an expression's Sydadex SQL)
    /// is kept as its text for an expression property.
    /// </summary>
    internal static class SdlText {
        /// <summary>A value read: a literal, or a list or object in parentheses.</summary>
        private sealed class Node {
            /// <summary>
            /// The name written just before "(", or null for a bare parenthesis.
            /// </summary>
            public string Name;
            public object Literal;
            /// <summary>
            /// IsLiteral true with Literal null is how NULL is kept.
            /// </summary>
            public bool IsLiteral;
            /// <summary>
            /// A parenthesis sets only one of Items and Properties; a literal sets neither.
            /// </summary>
            public List<Node> Items;
            public List<KeyValuePair<string, Node>> Properties;
            /// <summary>
            /// The trimmed source text of the value, quotes included, which Convert passes on when
            /// the target is an IExpression.
            /// </summary>
            public string Raw;
        }

        /// <summary>Reads the text as the type; false when the text is not in this form.</summary>
        public static bool TryRead(string text, Type type, out object value) {
            // False only when the text doesn't parse; Convert may still return null, for an
            // unknown type name, or throw.
            value = null;
            Node node = Parse(text);
            if (node == null) {
                return false;
            }
            value = Convert(node, type);
            return true;
        }

        /// <summary>Reads the object's properties from the text; false when the text is not an object in this form.</summary>
        public static bool TryReadInto(string text, object target) {
            // A list or a bare "()" has no Properties, so it gives false here; "NAME ()" gives
            // true and sets nothing.
            Node node = Parse(text);
            if (node == null || node.Properties == null) {
                return false;
            }
            Fill(target, node.Properties);
            return true;
        }

        /// <summary>The properties SDL writes for the type: those of the interface that carries its SDL name, else its own.</summary>
        public static IEnumerable<PropertyInfo> Properties(Type type) {
            // Interface properties don't include those of base interfaces, so the base interfaces
            // are added and each property is kept only if it is readable, writable, not indexed
            // and not marked NoSerialize.
            Type sdlType = ExtensionesDeType.ResolveSdlType(type);
            if (sdlType == null || !sdlType.IsInterface) {
                return ExtensionesDeObject.SerializedProperties(type);
            }
            return new[] { sdlType }.Concat(sdlType.GetInterfaces()).SelectMany(i => i.GetProperties())
                .Where(p => p.CanRead && p.CanWrite && p.GetIndexParameters().Length == 0 && !p.IsDefined(typeof(NoSerialize), true))
                .ToList();
        }

        // ---- reading the text ----

        private static Node Parse(string text) {
            if (text == null) {
                return null;
            }
            int position = 0;
            Node node = ReadValue(text, ref position);
            SkipSpaces(text, ref position);
            // The whole text must be one value: "1)" reads 1, stops at the ')' and is rejected.
            return node != null && position == text.Length ? node : null;
        }

        /// <summary>
        /// \G anchors the match at the position passed to Match, so only a number starting exactly
        /// there counts; ".5" doesn't match.
        /// </summary>
        private static readonly Regex number = new Regex(@"\G-?\d+(\.\d+)?([eE][-+]?\d+)?");
        /// <summary>
        /// Dots, plus signs, backticks and spaces allow full and nested or generic class names; the
        /// trailing spaces this takes are given back later.
        /// </summary>
        private static readonly Regex name = new Regex(@"\G[\p{L}_][\p{L}\p{N}_.+` ]*");

        private static Node ReadValue(string text, ref int position) {
            SkipSpaces(text, ref position);
            int start = position;
            Node node = ReadPlainValue(text, ref position);
            int end = position;
            SkipSpaces(text, ref position);
            // A value followed by anything but a comma or ')' is treated as an expression. "Price
            // * 2" reads the bare word Price, which returns null, so it is re-read from start as
            // the text "Price * 2".
            if (node == null || position < text.Length && text[position] != ',' && text[position] != ')') {
                // Not a value of the serializer's own: kept as its text up to the next comma or
                // closing parenthesis at its level.
                position = start;
                if (!SkipExpression(text, ref position)) {
                    return null;
                }
                end = position;
                node = new Node { IsLiteral = true, Literal = text.Substring(start, end - start).Trim() };
            }
            // Every node gets its Raw text, so a quoted or numeric value can still become an
            // expression.
            node.Raw = text.Substring(start, end - start).Trim();
            return node;
        }

        private static Node ReadPlainValue(string text, ref int position) {
            if (position >= text.Length) {
                return null;
            }
            char c = text[position];
            if (c == '\'') {
                var value = new StringBuilder();
                for (position++; position < text.Length; position++) {
                    if (text[position] == '\'') {
                        // A doubled quote stands for one quote: the first is skipped here and the
                        // second appended below. Unclosed text returns null.
                        if (position + 1 < text.Length && text[position + 1] == '\'') {
                            position++;
                        } else {
                            position++;
                            return new Node { IsLiteral = true, Literal = value.ToString() };
                        }
                    }
                    value.Append(text[position]);
                }
                return null;
            }
            if (c == '(') {
                return ReadParenthesis(null, text, ref position);
            }
            // Numbers are tried before names, so "1e3" can't be read as a word.
            Match match = number.Match(text, position);
            if (match.Success) {
                position += match.Length;
                return new Node { IsLiteral = true, Literal = ReadNumber(match.Value) };
            }
            match = name.Match(text, position);
            if (!match.Success) {
                return null;
            }
            position += match.Length;
            string word = match.Value.Trim();
            // The name pattern has taken the spaces after the word, so "NAME (" with a space still
            // opens an object.
            if (position < text.Length && text[position] == '(') {
                return ReadParenthesis(word, text, ref position);
            }
            // Steps back over the trailing spaces so the position sits right after the word.
            position -= match.Length - match.Value.TrimEnd().Length;
            // Keywords match in any case; any other bare word returns null and ReadValue keeps it
            // as expression text.
            switch (word.ToUpperInvariant()) {
                case "NULL": return new Node { IsLiteral = true };
                case "TRUE": return new Node { IsLiteral = true, Literal = true };
                case "FALSE": return new Node { IsLiteral = true, Literal = false };
                default: return null;
            }
        }

        /// <summary>
        /// "1e3" gives the double 1000, "42" a long, "3.5" a decimal, and a whole number too big
        /// for long, such as twenty nines, also a decimal.
        /// </summary>
        private static object ReadNumber(string text) {
            if (text.IndexOfAny(new[] { 'e', 'E' }) >= 0) {
                return double.Parse(text, CultureInfo.InvariantCulture);
            }
            long whole;
            if (text.IndexOf('.') < 0 && long.TryParse(text, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, out whole)) {
                return whole;
            }
            return decimal.Parse(text, NumberStyles.Number, CultureInfo.InvariantCulture);
        }

        /// <summary>"(...)": the properties of an object or dictionary when it starts with "name =", else a list.</summary>
        private static Node ReadParenthesis(string typeName, string text, ref int position) {
            position++;
            var node = new Node { Name = typeName };
            SkipSpaces(text, ref position);
            // An identifier followed by one '=' (not "==") marks properties, so "(a == b)" stays a
            // list. A named parenthesis always holds properties, even when empty.
            bool properties = Regex.IsMatch(text.Substring(position), @"^[\p{L}_][\p{L}\p{N}_]*\s*=(?!=)");
            if (properties || typeName != null) {
                node.Properties = new List<KeyValuePair<string, Node>>();
            } else {
                node.Items = new List<Node>();
            }
            if (position < text.Length && text[position] == ')') {
                position++;
                return node;
            }
            while (true) {
                if (node.Properties != null) {
                    // The key pattern takes no dots, so each entry must begin with a simple name
                    // and '='.
                    Match key = Regex.Match(text.Substring(position), @"^([\p{L}_][\p{L}\p{N}_]*)\s*=");
                    if (!key.Success) {
                        return null;
                    }
                    position += key.Length;
                    Node value = ReadValue(text, ref position);
                    if (value == null) {
                        return null;
                    }
                    node.Properties.Add(new KeyValuePair<string, Node>(key.Groups[1].Value, value));
                } else {
                    Node value = ReadValue(text, ref position);
                    if (value == null) {
                        return null;
                    }
                    node.Items.Add(value);
                }
                SkipSpaces(text, ref position);
                // After each entry only ',' continues and ')' closes; end of text or any other
                // character fails the whole parenthesis.
                if (position >= text.Length) {
                    return null;
                }
                char c = text[position++];
                if (c == ')') {
                    return node;
                }
                if (c != ',') {
                    return null;
                }
                SkipSpaces(text, ref position);
            }
        }

        /// <summary>Moves to the next comma or closing parenthesis of this level, past quoted text and brackets.</summary>
        private static bool SkipExpression(string text, ref int position) {
            // Quotes and square brackets jump to their closing character, so commas inside 'a,b'
            // or [x,y] don't end the value. A doubled quote just opens a new span. The comma or
            // ')' that stops it is left for the caller.
            int depth = 0;
            int start = position;
            for (; position < text.Length; position++) {
                char c = text[position];
                if (c == '\'' || c == '"' || c == '[') {
                    char close = c == '[' ? ']' : c;
                    position = text.IndexOf(close, position + 1);
                    if (position < 0) {
                        return false;
                    }
                } else if (c == '(') {
                    depth++;
                } else if (c == ')' || c == ',') {
                    if (depth == 0) {
                        break;
                    }
                    if (c == ')') {
                        depth--;
                    }
                }
            }
            // Fails on an unclosed quote or bracket and on empty or blank text.
            return position > start && text.Substring(start, position - start).Trim().Length > 0;
        }

        private static void SkipSpaces(string text, ref int position) {
            while (position < text.Length && char.IsWhiteSpace(text[position])) {
                position++;
            }
        }

        // ---- making the objects ----

        private static object Convert(Node node, Type type) {
            // Expression targets are built from the Raw text, except a NULL literal, which stays
            // null.
            if (typeof(IExpression).IsAssignableFrom(type)) {
                return node.IsLiteral && node.Literal == null ? null : ExtensionesDeType.CreateFrom(type, node.Raw);
            }
            if (node.IsLiteral) {
                return ConvertLiteral(node.Literal, type);
            }
            bool dictionary = typeof(IDictionary).IsAssignableFrom(type);
            // A bare "()" is an empty list unless a dictionary is wanted, in which case it falls
            // through as an empty dictionary.
            if (node.Items != null && !(node.Items.Count == 0 && dictionary) || node.Properties != null && node.Properties.Count == 0 && node.Name == null && !dictionary) {
                return ConvertList(node.Items ?? new List<Node>(), type);
            }
            // "()" read as an empty dictionary.
            List<KeyValuePair<string, Node>> properties = node.Properties ?? new List<KeyValuePair<string, Node>>();
            Type concrete = TypeNamed(node.Name, type);
            // A name that no loaded class fitting the type carries is read as null, for the owner
            // to report.
            if (concrete == null && node.Name != null) {
                // A name that no loaded class of the type carries (an unknown action of a job) is read as null, for its owner to tell.
                return null;
            }
            concrete = concrete ?? type;
            // An interface, abstract class or object has no instance of its own, so the cached
            // concrete type is used. If none is found, a SydadexException carrying the name is
            // thrown.
            if (concrete.IsInterface || concrete.IsAbstract || concrete == typeof(object)) {
                concrete = ConcreteType(concrete);
            }
            if (concrete == null || concrete == typeof(object)) {
                throw new SydadexException(node.Name ?? type.FullName);
            }
            // Passing true allows non-public parameterless constructors.
            object result = Activator.CreateInstance(concrete, true);
            if (result is IDictionary) {
                // Dictionary entries are keyed by the written names, and each value is converted
                // to the second type argument of IDictionary<,>, or object when there is none.
                Type valueType = ItemType(concrete, typeof(IDictionary<,>), 1);
                foreach (KeyValuePair<string, Node> property in properties) {
                    ((IDictionary)result)[property.Key] = Convert(property.Value, valueType);
                }
            } else {
                Fill(result, properties);
                (result as IInitialize)?.Initialize();
            }
            return result;
        }

        private static object ConvertLiteral(object value, Type type) {
            // A NULL literal and object targets pass the value unchanged.
            if (value == null || type == typeof(object)) {
                return value;
            }
            Type plain = Nullable.GetUnderlyingType(type) ?? type;
            // Dates, Guids and durations are written as quoted text, so their strings are parsed
            // here with the invariant culture.
            if (plain == typeof(DateTime) && value is string) {
                return DateTime.Parse((string)value, CultureInfo.InvariantCulture);
            }
            if (plain == typeof(Guid) && value is string) {
                return new Guid((string)value);
            }
            if (plain == typeof(TimeSpan) && value is string) {
                return TimeSpan.Parse((string)value, CultureInfo.InvariantCulture);
            }
            return ExtensionesDeType.CreateFrom(type, value);
        }

        private static object ConvertList(List<Node> items, Type type) {
            if (type.IsArray) {
                // An array gets exactly one slot per item read.
                Array array = Array.CreateInstance(type.GetElementType(), items.Count);
                for (int i = 0; i < items.Count; i++) {
                    array.SetValue(Convert(items[i], type.GetElementType()), i);
                }
                return array;
            }
            Type itemType = ItemType(type, typeof(IEnumerable<>), 0);
            // Interfaces, abstract types and object get a List of the item type. Otherwise the
            // type itself must be creatable and have an Add method.
            Type listType = type.IsInterface || type.IsAbstract || type == typeof(object) ? typeof(List<>).MakeGenericType(itemType) : type;
            object list = Activator.CreateInstance(listType, true);
            // An Add taking the item type is preferred; otherwise the first one-parameter Add is
            // used.
            MethodInfo add = listType.GetMethod("Add", new[] { itemType }) ?? listType.GetMethods().First(m => m.Name == "Add" && m.GetParameters().Length == 1);
            foreach (Node item in items) {
                add.Invoke(list, new[] { Convert(item, itemType) });
            }
            return list;
        }

        private static void Fill(object target, List<KeyValuePair<string, Node>> values) {
            List<PropertyInfo> properties = Properties(target.GetType()).ToList();
            foreach (KeyValuePair<string, Node> value in values) {
                // Names match without regard to case, then against ObsoleteName attributes, so
                // older names still load. Keys matching neither are ignored, and properties are
                // set in the order written.
                PropertyInfo property = properties.FirstOrDefault(p => p.Name.Equals(value.Key, StringComparison.OrdinalIgnoreCase))
                    ?? properties.FirstOrDefault(p => p.GetCustomAttributes(typeof(ObsoleteName), true).OfType<ObsoleteName>().Any(o => o.Name.Equals(value.Key, StringComparison.OrdinalIgnoreCase)));
                if (property != null) {
                    property.SetValue(target, Convert(value.Value, property.PropertyType));
                }
            }
        }

        /// <summary>The type argument of the generic interface the type is or implements; object when it has none.</summary>
        private static Type ItemType(Type type, Type genericInterface, int argument) {
            // The type itself is checked first, so a wanted type of IEnumerable<int> yields int
            // directly.
            Type found = new[] { type }.Concat(type.GetInterfaces())
                .FirstOrDefault(i => i.IsGenericType && i.GetGenericTypeDefinition() == genericInterface);
            return found == null ? typeof(object) : found.GetGenericArguments()[argument];
        }

        // ---- types by the names written ----

        private static readonly object gate = new object();
        /// <summary>
        /// How many assemblies were loaded when the index was built; any change rebuilds it and
        /// clears the concrete type cache.
        /// </summary>
        private static int assemblyCount;
        /// <summary>
        /// Case-insensitive, and each type appears under its SDL name and its full name.
        /// </summary>
        private static ILookup<string, Type> typesByName;
        private static readonly Dictionary<Type, Type> concreteTypes = new Dictionary<Type, Type>();

        /// <summary>The type written under the name that fits the type wanted: by its SDL name, else by its full name.</summary>
        private static Type TypeNamed(string typeName, Type wanted) {
            if (typeName == null) {
                return null;
            }
            ILookup<string, Type> names;
            lock (gate) {
                Assembly[] assemblies = AppDomain.CurrentDomain.GetAssemblies();
                if (typesByName == null || assemblies.Length != assemblyCount) {
                    assemblyCount = assemblies.Length;
                    typesByName = assemblies.Where(a => !a.IsDynamic).SelectMany(LoadableTypes)
                        .SelectMany(t => SdlNames(t).Select(n => new { Name = n, Type = t }))
                        .ToLookup(n => n.Name, n => n.Type, StringComparer.OrdinalIgnoreCase);
                    concreteTypes.Clear();
                }
                names = typesByName;
            }
            // The first type under the name that fits the wanted type, directly or through its
            // concrete type, wins.
            return names[typeName].FirstOrDefault(t => wanted.IsAssignableFrom(t) || ConcreteType(t) != null && wanted.IsAssignableFrom(ConcreteType(t)));
        }

        /// <summary>
        /// Errors while reading the attribute are swallowed, so that type is indexed under its full
        /// name only.
        /// </summary>
        private static IEnumerable<string> SdlNames(Type type) {
            SDL sdl = null;
            try {
                sdl = (SDL)type.GetCustomAttributes(typeof(SDL), false).FirstOrDefault();
            } catch (Exception) {
            }
            if (sdl != null) {
                yield return sdl.Name;
            }
            if (type.FullName != null) {
                yield return type.FullName;
            }
        }

        /// <summary>
        /// When an assembly loads only in part, the types that did load are still indexed.
        /// </summary>
        private static IEnumerable<Type> LoadableTypes(Assembly assembly) {
            try {
                return assembly.GetTypes();
            } catch (ReflectionTypeLoadException ex) {
                return ex.Types.Where(t => t != null);
            } catch (Exception) {
                return Enumerable.Empty<Type>();
            }
        }

        /// <summary>
        /// A null result is cached too, so a type without a concrete class isn't searched again
        /// until the index is rebuilt.
        /// </summary>
        private static Type ConcreteType(Type type) {
            lock (gate) {
                Type concrete;
                if (!concreteTypes.TryGetValue(type, out concrete)) {
                    concrete = type.IsInterface || type.IsAbstract ? type.ConcreteType() : type;
                    concreteTypes[type] = concrete;
                }
                return concrete;
            }
        }
    }
}
