// Stand-in for RtfDomParser (DCSoft.RTF), which is not served: a small RTF reader that builds the
// called part of its DOM (paragraphs, text runs with their format, fields, pictures, the stylesheet
// and the list tables) from groups, control words and text.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;

namespace RtfDomParser
{
    /// <summary>
    /// Reads by recursive descent. Group consumes one brace group and gives nested groups a copy of
    /// the character format, so changes end at the closing brace, while paragraph format lives in
    /// the reader until \pard. Text goes into runs of a paragraph that Target creates on demand,
    /// and control words in stylesheet and list groups go to Table, whose state spans calls. Font
    /// and color tables and picture data are skipped.
    /// </summary>
    public class RTFDomElementList : List<RTFDomElement> { }

    public class RTFDomElement
    {
        public RTFDomElementList Elements { get; } = new RTFDomElementList();
        public RTFDomElement Parent { get; internal set; }
        public virtual string InnerText => string.Concat(Elements.Select(e => e.InnerText));
        internal T Add<T>(T child) where T : RTFDomElement { child.Parent = this; Elements.Add(child); return child; }
    }

    public class RTFDomElementContainer : RTFDomElement
    {
        public string Name { get; set; }
    }

    public class RTFDomField : RTFDomElement { }
    public class RTFDomImage : RTFDomElement { }

    public class DocumentFormatInfo
    {
        public bool Bold { get; set; }
        public bool Italic { get; set; }
        public bool Underline { get; set; }
        public bool Strikeout { get; set; }
        public int StylesheetIndex { get; set; }
        public int CStylesheetIndex { get; set; } = -1;
        public int ListID { get; set; } = -1;
        public DocumentFormatInfo Clone() => (DocumentFormatInfo)MemberwiseClone();
    }

    public class RTFDomParagraph : RTFDomElement
    {
        public DocumentFormatInfo Format { get; internal set; } = new DocumentFormatInfo();
    }

    public class RTFDomText : RTFDomElement
    {
        internal StringBuilder Text = new StringBuilder();
        public DocumentFormatInfo Format { get; internal set; }
        public override string InnerText => Text.ToString();
    }

    public class RTFStylesheet
    {
        private readonly Dictionary<string, string> _names = new Dictionary<string, string>();
        internal void Add(string kind, int index, string name) => _names[kind + index] = name;
        /// <summary>The name of style "s" (paragraph) or "cs" (character) number index; null if none.</summary>
        public string GetStyleName(string kind, int index) => _names.TryGetValue(kind + index, out var n) ? n : null;
    }

    public class RTFList
    {
        public int ListID { get; set; }
        public int LevelStartAt { get; set; } = 1;
    }

    public class RTFListOverride
    {
        public int ID { get; set; }
        public int ListID { get; set; }
    }

    public class RTFListTable : List<RTFList>
    {
        public RTFList GetByID(int? id) => this.FirstOrDefault(l => l.ListID == id);
    }

    public class RTFListOverrideTable : List<RTFListOverride>
    {
        public RTFListOverride GetByID(int? id) => this.FirstOrDefault(l => l.ID == id);
    }

    public class RTFDomDocument : RTFDomElement
    {
        public RTFStylesheet Stylesheet { get; } = new RTFStylesheet();
        public RTFListTable ListTable { get; } = new RTFListTable();
        public RTFListOverrideTable ListOverrideTable { get; } = new RTFListOverrideTable();

        public void Load(TextReader reader) => new Reader(this, reader.ReadToEnd()).Read();
        public void LoadRTFText(string rtf) => new Reader(this, rtf).Read();

        private sealed class Reader
        {
            private readonly RTFDomDocument _doc;
            private readonly string _s;
            private int _pos;
            private DocumentFormatInfo _paragraphFormat = new DocumentFormatInfo();
            private RTFDomParagraph _paragraph;

            public Reader(RTFDomDocument doc, string s) { _doc = doc; _s = s; }

            public void Read()
            {
                while (_pos < _s.Length && _s[_pos] != '{') _pos++;
                if (_pos < _s.Length) { _pos++; Group(null, new DocumentFormatInfo(), null); }
            }

            private RTFDomElement Target(RTFDomElement container)
            {
                if (container != null) return container;
                if (_paragraph == null) _paragraph = _doc.Add(new RTFDomParagraph { Format = _paragraphFormat.Clone() });
                return _paragraph;
            }

            // Reads a group up to its closing brace. container is the field part being filled (null in
            // the body); destination names a table group (stylesheet, list...) read for its entries.
            private void Group(RTFDomElement container, DocumentFormatInfo format, string destination)
            {
                RTFDomText run = null;
                var text = new StringBuilder();
                bool first = true;
                while (_pos < _s.Length)
                {
                    char c = _s[_pos++];
                    if (c == '}') break;
                    if (c == '\r' || c == '\n') continue;
                    if (c == '{')
                    {
                        run = null;
                        var word = PeekWord();
                        if (word == "field") { _pos += 6; Group(Target(container).Add(new RTFDomField()), format.Clone(), "field"); }
                        else if (word == "fldinst" || word == "fldrslt")
                        { _pos += word.Length + 1; Group(Target(container).Add(new RTFDomElementContainer { Name = word }), format.Clone(), null); }
                        else if (word == "pict") { Target(container).Add(new RTFDomImage()); Skip(); }
                        else if (word == "stylesheet" || word == "listtable" || word == "listoverridetable" || word == "list" || word == "listoverride" || word == "listlevel" || destination == "stylesheet")
                            Group(null, new DocumentFormatInfo(), word == "" || destination == "stylesheet" && word != "stylesheet" ? "style" : word);
                        else if (destination != null && destination != "field" || word == "fonttbl" || word == "colortbl" || word == "*")
                            Skip();
                        else Group(container, format.Clone(), null);
                        continue;
                    }
                    if (c == '\\')
                    {
                        if (_pos < _s.Length && !char.IsLetter(_s[_pos]))
                        {
                            char sym = _s[_pos++];
                            // Each \'hh gives the character with that code and no code-page
                            // mapping, so bytes above 7F read as Latin-1 rather than in the
                            // document's ANSI code page as RTF defines.
                            if (sym == '\'') { text.Append((char)Convert.ToInt32(_s.Substring(_pos, 2), 16)); _pos += 2; }
                            else if (sym == '*') continue;
                            else text.Append(sym == '~' ? ' ' : sym);
                            goto appendText;
                        }
                        var (name, param) = ControlWord();
                        if (destination != null) { Table(destination, name, param, first); first = false; continue; }
                        switch (name)
                        {
                            case "par": run = null; _paragraph = null; break;
                            case "pard": _paragraphFormat = new DocumentFormatInfo(); break;
                            case "s": _paragraphFormat.StylesheetIndex = param ?? 0; break;
                            case "ls": _paragraphFormat.ListID = param ?? -1; break;
                            case "plain": format.Bold = format.Italic = format.Underline = format.Strikeout = false; format.CStylesheetIndex = -1; break;
                            case "b": format.Bold = param != 0; break;
                            case "i": format.Italic = param != 0; break;
                            case "ul": format.Underline = param != 0; break;
                            case "ulnone": format.Underline = false; break;
                            case "strike": format.Strikeout = param != 0; break;
                            case "cs": format.CStylesheetIndex = param ?? -1; break;
                            case "tab": text.Append('\t'); goto appendText;
                            case "u": text.Append((char)(param ?? 63)); if (_pos < _s.Length && _s[_pos] == '?') _pos++; goto appendText;
                        }
                        // Control words not listed, such as \line or \emdash, add no text, though
                        // RTF gives a line break and an em dash; any control word also ends the
                        // current run.
                        run = null;
                        continue;
                    }
                    text.Append(c);
                appendText:
                    if (destination == "style") { Table("text", text.ToString(), null, false); text.Clear(); continue; }
                    if (destination != null) { text.Clear(); continue; }
                    if (_paragraph != null && container == null && _paragraph.Elements.Count == 0) _paragraph.Format = _paragraphFormat.Clone();
                    if (run == null) { var f = format.Clone(); f.StylesheetIndex = _paragraphFormat.StylesheetIndex; run = Target(container).Add(new RTFDomText { Format = f }); }
                    run.Text.Append(text); text.Clear();
                }
                if (destination == "style") Table("end", null, null, false);
            }

            private string _styleKind; private int _styleIndex; private readonly StringBuilder _styleName = new StringBuilder();

            private void Table(string destination, string name, int? param, bool first)
            {
                switch (destination)
                {
                    case "style":
                        if (name == "s" || name == "cs") { _styleKind = name; _styleIndex = param ?? 0; }
                        break;
                    case "text": _styleName.Append(name); break;
                    case "end":
                        var styleName = _styleName.ToString().Trim().TrimEnd(';');
                        if (styleName.Length > 0) _doc.Stylesheet.Add(_styleKind ?? "s", _styleKind == null ? 0 : _styleIndex, styleName);
                        _styleName.Clear(); _styleKind = null;
                        break;
                    case "list":
                        if (name == "listid") { _doc.ListTable.Add(new RTFList { ListID = param ?? 0, LevelStartAt = _levelStart }); _levelStart = 1; }
                        break;
                    case "listlevel":
                        if (name == "levelstartat") _levelStart = param ?? 1;
                        break;
                    case "listoverride":
                        if (name == "listid") _overrideList = param ?? 0;
                        if (name == "ls") _doc.ListOverrideTable.Add(new RTFListOverride { ID = param ?? 0, ListID = _overrideList });
                        break;
                }
            }
            private int _levelStart = 1; private int _overrideList;

            private string PeekWord()
            {
                int p = _pos;
                while (p < _s.Length && char.IsWhiteSpace(_s[p])) p++;
                bool ignorable = p + 1 < _s.Length && _s[p] == '\\' && _s[p + 1] == '*';
                if (ignorable) { p += 2; while (p < _s.Length && char.IsWhiteSpace(_s[p])) p++; }
                if (p >= _s.Length || _s[p] != '\\') return "";
                int start = ++p;
                while (p < _s.Length && char.IsLetter(_s[p])) p++;
                var word = _s.Substring(start, p - start);
                if (word == "field" || word == "fldinst" || word == "fldrslt" || word == "pict") _pos = start - 1;
                var known = new[] { "fldinst", "listtable", "listoverridetable", "cs" };
                return word.Length == 0 || ignorable && !known.Contains(word) ? "*" : word;
            }

            private (string, int?) ControlWord()
            {
                int start = _pos;
                while (_pos < _s.Length && char.IsLetter(_s[_pos])) _pos++;
                var name = _s.Substring(start, _pos - start);
                int pstart = _pos;
                if (_pos < _s.Length && _s[_pos] == '-') _pos++;
                while (_pos < _s.Length && char.IsDigit(_s[_pos])) _pos++;
                int? param = _pos > pstart && _s.Substring(pstart, _pos - pstart) != "-" ? int.Parse(_s.Substring(pstart, _pos - pstart)) : (int?)null;
                if (_pos < _s.Length && _s[_pos] == ' ') _pos++;
                return (name, param);
            }

            private void Skip()
            {
                int depth = 1;
                while (_pos < _s.Length && depth > 0)
                {
                    char c = _s[_pos++];
                    if (c == '\\') _pos++;
                    else if (c == '{') depth++;
                    else if (c == '}') depth--;
                }
            }
        }
    }
}
