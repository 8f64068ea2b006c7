// Stand-in for RazorEngine 3.x (RazorEngine, .Templating, .Text), which is not served. It renders the
// subset of Razor that the project's templates use: @Model.X / @ViewBag.X member paths (HTML-encoded
// unless the value is a RawString), @Raw(...), @RenderBody() in layouts, @using lines (dropped), and a
// leading @{ ... } block that may name a layout compiled earlier with Razor.Compile and declare locals
// that stand for Model or ViewBag members (var Page = Model; Website Site = ViewBag.Site;).
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Dynamic;
using System.Net;
using System.Reflection;
using System.Text.RegularExpressions;
using RazorEngine.Templating;
using RazorEngine.Text;

namespace RazorEngine.Text
{
    public interface IEncodedString { string ToEncodedString(); }

    public class RawString : IEncodedString
    {
        private readonly string _value;
        public RawString(string value) { _value = value; }
        public string ToEncodedString() => _value ?? string.Empty;
        public override string ToString() => ToEncodedString();
    }
}

namespace RazorEngine.Templating
{
    public class DynamicViewBag : DynamicObject
    {
        private readonly Dictionary<string, object> _values = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

        public override bool TryGetMember(GetMemberBinder binder, out object result)
        {
            _values.TryGetValue(binder.Name, out result);
            return true;
        }

        public override bool TrySetMember(SetMemberBinder binder, object value)
        {
            _values[binder.Name] = value;
            return true;
        }

        public override IEnumerable<string> GetDynamicMemberNames() => _values.Keys;

        public void AddValue(string name, object value) => _values[name] = value;

        internal object Get(string name) { _values.TryGetValue(name, out var v); return v; }
    }
}

namespace RazorEngine
{
    public static class Razor
    {
        private static readonly ConcurrentDictionary<string, string> Cache = new ConcurrentDictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        private static readonly Regex Using = new Regex(@"^\s*@using\s+[\w.]+\s*;?", RegexOptions.Multiline);
        private static readonly Regex CodeBlock = new Regex(@"^\s*@\{(?<code>[^}]*)\}", RegexOptions.Singleline);
        private static readonly Regex LayoutStatement = new Regex(@"\bLayout\s*=\s*""(?<name>[^""]*)""\s*;");
        private static readonly Regex Declaration = new Regex(@"(?:\bvar|\b[A-Za-z_][\w.]*)\s+(?<name>[A-Za-z_]\w*)\s*=\s*(?<path>[A-Za-z_][\w.]*)\s*;");
        private static readonly Regex Expression = new Regex(@"@(?:(?<body>RenderBody\(\))|Raw\((?<raw>[A-Za-z_][\w.]*)\)|(?<path>[A-Za-z_]\w*(?:\.[A-Za-z_]\w*)*))");

        public static void Compile(string template, Type modelType, string cacheName) => Cache[cacheName] = template;

        public static void Compile<T>(string template, string cacheName) => Cache[cacheName] = template;

        public static string Parse(string template, object model = null, DynamicViewBag viewBag = null, string cacheName = null)
        {
            if (cacheName != null) Cache[cacheName] = template;
            return Render(template, model, viewBag, null);
        }

        /// <summary>Renders the template compiled earlier under cacheName.</summary>
        public static string Run<T>(string cacheName, T model = default(T), DynamicViewBag viewBag = null)
        {
            if (!Cache.TryGetValue(cacheName, out var template))
                throw new InvalidOperationException("No template named '" + cacheName + "' has been compiled.");
            return Render(template, model, viewBag, null);
        }

        private static string Render(string template, object model, DynamicViewBag viewBag, string body)
        {
            // A leading code block may name the layout and declare locals that stand for
            // Model or ViewBag members ("var Page = Model;", "Website Site = ViewBag.Site;").
            string layout = null;
            var aliases = new Dictionary<string, string>(StringComparer.Ordinal) { ["Model"] = "Model", ["ViewBag"] = "ViewBag" };
            template = Using.Replace(template, string.Empty);
            var m = CodeBlock.Match(template);
            if (m.Success)
            {
                var code = m.Groups["code"].Value;
                var l = LayoutStatement.Match(code);
                if (l.Success) layout = l.Groups["name"].Value;
                foreach (Match d in Declaration.Matches(LayoutStatement.Replace(code, string.Empty)))
                    aliases[d.Groups["name"].Value] = d.Groups["path"].Value;
                template = template.Substring(m.Length);
            }
            var text = Expression.Replace(template, e =>
            {
                if (e.Groups["body"].Success) return body ?? string.Empty;
                var raw = e.Groups["raw"].Success;
                var path = raw ? e.Groups["raw"].Value : e.Groups["path"].Value;
                var root = path.Split('.')[0];
                // An @ expression whose first name is not Model, ViewBag or a declared alias stays
                // in the output as written, where Razor would compile it as C# code.
                if (!aliases.TryGetValue(root, out var target)) return e.Value;
                var value = Evaluate(target + path.Substring(root.Length), model, viewBag);
                if (value is IEncodedString encoded) return encoded.ToEncodedString();
                return raw ? Convert.ToString(value) : WebUtility.HtmlEncode(Convert.ToString(value));
            });
            if (string.IsNullOrEmpty(layout)) return text;
            if (!Cache.TryGetValue(layout, out var layoutTemplate))
                throw new InvalidOperationException("No template named '" + layout + "' has been compiled.");
            return Render(layoutTemplate, model, viewBag, text);
        }

        private static object Evaluate(string path, object model, DynamicViewBag viewBag)
        {
            var parts = path.Split('.');
            object current = parts[0] == "ViewBag" ? viewBag : model;
            for (int i = 1; i < parts.Length && current != null; i++)
                current = Member(current, parts[i]);
            return current;
        }

        private static object Member(object target, string name)
        {
            if (target is DynamicViewBag bag) return bag.Get(name);
            if (target is IDictionary<string, object> dict) return dict.TryGetValue(name, out var v) ? v : null;
            if (target is IDynamicMetaObjectProvider)
            {
                var binder = Microsoft.CSharp.RuntimeBinder.Binder.GetMember(Microsoft.CSharp.RuntimeBinder.CSharpBinderFlags.None, name, typeof(Razor),
                    new[] { Microsoft.CSharp.RuntimeBinder.CSharpArgumentInfo.Create(Microsoft.CSharp.RuntimeBinder.CSharpArgumentInfoFlags.None, null) });
                var site = System.Runtime.CompilerServices.CallSite<Func<System.Runtime.CompilerServices.CallSite, object, object>>.Create(binder);
                try { return site.Target(site, target); } catch (Microsoft.CSharp.RuntimeBinder.RuntimeBinderException) { return null; }
            }
            var t = target.GetType();
            // Members match without regard to case here, unlike compiled C#, where @Model.title
            // would not bind to a property Title.
            var p = t.GetProperty(name, BindingFlags.Public | BindingFlags.Instance | BindingFlags.IgnoreCase);
            if (p != null) return p.GetValue(target);
            var f = t.GetField(name, BindingFlags.Public | BindingFlags.Instance | BindingFlags.IgnoreCase);
            return f?.GetValue(target);
        }
    }
}
