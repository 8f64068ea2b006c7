// Stand-in for CommonMark.NET (CommonMark, CommonMark.Syntax), which is not served. Markdig parses the
// Markdown; its tree is handed to OutputDelegate as CommonMark.NET's Block/Inline tree, and without a
// delegate Markdig writes the HTML, with link and image addresses passed through UriResolver.
using System;
using System.IO;
using System.Linq;
using System.Text;
using CommonMark.Syntax;
using Markdig;
using Markdig.Helpers;
using M = Markdig.Syntax;
using MI = Markdig.Syntax.Inlines;

namespace CommonMark.Syntax
{
    public enum BlockTag : byte { Document, BlockQuote, ListItem, List, FencedCode, IndentedCode, HtmlBlock, Paragraph, AtxHeading, SetextHeading, HorizontalRuler, ReferenceDefinition }
    public enum InlineTag : byte { String, Code, RawHtml, Emphasis, Strong, Link, Image, SoftBreak, LineBreak, Strikethrough }
    public enum ListType { Bullet, Ordered }

    public class ListData { public ListType ListType { get; set; } }

    public struct HeadingData
    {
        public HeadingData(int level) { Level = level; }
        public int Level { get; }
    }

    public class Block
    {
        public Block(BlockTag tag) { Tag = tag; }
        public BlockTag Tag { get; set; }
        public Block FirstChild { get; set; }
        public Block NextSibling { get; set; }
        public Block Parent { get; set; }
        public Inline InlineContent { get; set; }
        public ListData ListData { get; set; }
        public HeadingData Heading { get; set; }
        public StringContent StringContent { get; set; }
    }

    public struct StringPart
    {
        public StringPart(string source, int startIndex, int length) { Source = source; StartIndex = startIndex; Length = length; }
        public string Source { get; }
        public int StartIndex { get; }
        public int Length { get; }
        public override string ToString() => Source?.Substring(StartIndex, Length);
    }

    public class StringContent
    {
        private readonly string _text;
        public StringContent(string text) { _text = text ?? string.Empty; }
        public override string ToString() => _text;
    }

    public class Inline
    {
        public Inline(InlineTag tag, string literal = null) { Tag = tag; LiteralContent = literal ?? string.Empty; }
        public InlineTag Tag { get; set; }
        public string LiteralContent { get; set; }
        public StringPart LiteralContentValue => new StringPart(LiteralContent, 0, LiteralContent.Length);
        public string TargetUrl { get; set; }
        public Inline FirstChild { get; set; }
        public Inline NextSibling { get; set; }
    }
}

namespace CommonMark
{
    public class CommonMarkException : Exception
    {
        public CommonMarkException(string message, Block block) : base(message) { BlockElement = block; }
        public CommonMarkException(string message, Inline inline) : base(message) { InlineElement = inline; }
        public Block BlockElement { get; }
        public Inline InlineElement { get; }
    }

    public class CommonMarkSettings
    {
        public static CommonMarkSettings Default { get; } = new CommonMarkSettings();
        /// <summary>
        /// TrackSourcePosition is stored but never read by Convert, so blocks get no source
        /// positions, unlike CommonMark.NET, which records them when this is set.
        /// </summary>
        public bool TrackSourcePosition { get; set; }
        public Func<string, string> UriResolver { get; set; }
        public Action<Block, TextWriter, CommonMarkSettings> OutputDelegate { get; set; }
        public CommonMarkSettings Clone() => (CommonMarkSettings)MemberwiseClone();
    }

    public static class CommonMarkConverter
    {
        private static readonly MarkdownPipeline Pipeline = new MarkdownPipelineBuilder().UseEmphasisExtras().Build();

        /// <summary>
        /// Parsing and HTML writing are done by Markdig with its emphasis extras, not by
        /// CommonMark.NET's own parser and formatter, so the HTML can differ from CommonMark.NET's
        /// for the same Markdown.
        /// </summary>
        public static string Convert(string source, CommonMarkSettings settings = null)
        {
            settings = settings ?? CommonMarkSettings.Default;
            var document = Markdown.Parse(source ?? string.Empty, Pipeline);
            using (var writer = new StringWriter())
            {
                if (settings.OutputDelegate != null)
                {
                    settings.OutputDelegate(ToBlock(document), writer, settings);
                    return writer.ToString();
                }
                // Only addresses that Markdig parses as LinkInline (links and images) pass through
                // UriResolver here, and only when no OutputDelegate is set, because the delegate
                // path returns before this step.
                if (settings.UriResolver != null)
                    foreach (var link in M.MarkdownObjectExtensions.Descendants<MI.LinkInline>(document))
                        link.Url = settings.UriResolver(link.Url);
                var renderer = new Markdig.Renderers.HtmlRenderer(writer);
                Pipeline.Setup(renderer);
                renderer.Render(document);
                return writer.ToString();
            }
        }

        private static Block ToBlock(M.Block source, ListData list = null)
        {
            Block block;
            switch (source)
            {
                case M.MarkdownDocument _: block = new Block(BlockTag.Document); break;
                case M.QuoteBlock _: block = new Block(BlockTag.BlockQuote); break;
                case M.ListBlock l: list = new ListData { ListType = l.IsOrdered ? ListType.Ordered : ListType.Bullet }; block = new Block(BlockTag.List) { ListData = list }; break;
                case M.ListItemBlock _: block = new Block(BlockTag.ListItem) { ListData = list }; break;
                case M.HeadingBlock h: block = new Block(h.IsSetext ? BlockTag.SetextHeading : BlockTag.AtxHeading) { Heading = new HeadingData(h.Level) }; break;
                case M.FencedCodeBlock _: block = new Block(BlockTag.FencedCode); break;
                case M.HtmlBlock _: block = new Block(BlockTag.HtmlBlock); break;
                case M.CodeBlock _: block = new Block(BlockTag.IndentedCode); break;
                case M.ThematicBreakBlock _: block = new Block(BlockTag.HorizontalRuler); break;
                case M.LinkReferenceDefinitionGroup _: block = new Block(BlockTag.ReferenceDefinition); break;
                default: block = new Block(BlockTag.Paragraph); break;
            }
            if (source is M.LeafBlock leaf)
            {
                block.StringContent = new StringContent(leaf.Lines.ToString());
                if (leaf.Inline != null) block.InlineContent = ToInlines(leaf.Inline);
            }
            if (source is M.ContainerBlock container && !(source is M.LinkReferenceDefinitionGroup))
            {
                Block last = null;
                foreach (var child in container)
                {
                    var converted = ToBlock(child, list);
                    converted.Parent = block;
                    if (last == null) block.FirstChild = converted; else last.NextSibling = converted;
                    last = converted;
                }
            }
            return block;
        }

        private static Inline ToInlines(MI.ContainerInline container)
        {
            Inline first = null, last = null;
            foreach (var child in container)
            {
                var converted = ToInline(child);
                if (last == null) first = converted; else last.NextSibling = converted;
                last = converted;
            }
            return first;
        }

        private static Inline ToInline(MI.Inline source)
        {
            switch (source)
            {
                case MI.LiteralInline l: return new Inline(InlineTag.String, l.Content.ToString());
                case MI.CodeInline c: return new Inline(InlineTag.Code, c.Content);
                case MI.HtmlInline h: return new Inline(InlineTag.RawHtml, h.Tag);
                case MI.HtmlEntityInline e: return new Inline(InlineTag.String, e.Transcoded.ToString());
                case MI.LineBreakInline b: return new Inline(b.IsHard ? InlineTag.LineBreak : InlineTag.SoftBreak, "\n");
                case MI.AutolinkInline a: return new Inline(InlineTag.Link) { TargetUrl = a.IsEmail ? "mailto:" + a.Url : a.Url, FirstChild = new Inline(InlineTag.String, a.Url) };
                case MI.LinkInline k: return new Inline(k.IsImage ? InlineTag.Image : InlineTag.Link, k.Title) { TargetUrl = k.Url, FirstChild = ToInlines(k) };
                case MI.EmphasisInline m:
                    var tag = m.DelimiterChar == '~' ? InlineTag.Strikethrough : m.DelimiterCount >= 2 ? InlineTag.Strong : InlineTag.Emphasis;
                    return new Inline(tag) { FirstChild = ToInlines(m) };
                case MI.ContainerInline other: return new Inline(InlineTag.String, string.Concat(M.MarkdownObjectExtensions.Descendants<MI.LiteralInline>(other).Select(x => x.Content.ToString())));
                default: return new Inline(InlineTag.String, source.ToString());
            }
        }
    }
}
