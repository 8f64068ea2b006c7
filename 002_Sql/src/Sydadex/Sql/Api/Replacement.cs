namespace Sydadex.Sql {
    /// <summary>A text substitution: every occurrence of Key is replaced with Value.</summary>
    public class Replacement : IReplacement {
        public Replacement() {
        }

        public Replacement(string key, string value) {
            Key = key;
            Value = value;
        }

        public string Key { get; set; }

        public string Value { get; set; }

        public string Replace(string text) {
            return text.Replace(Key, Value);
        }
    }
}
