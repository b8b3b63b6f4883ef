// Stand-in for Word automation: fills the bookmarks of a plain-text template and writes the document.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

namespace Office
{
    // Template: plain UTF-8 text; a bookmark is written [[Name]] where its text goes.
    [ProgId("Word.Application")]
    public class WordApplication
    {
        public bool Visible { get; set; }
        public WordDocuments Documents { get; } = new WordDocuments();
        public void Activate() { }
        /// <summary>
        /// Does nothing and ignores SaveChanges, whereas Word closes and saves or discards its open
        /// documents as SaveChanges says.
        /// </summary>
        public void Quit(object SaveChanges = null) { }
    }

    public class WordDocuments
    {
        public WordDocument Add(string Template) => new WordDocument(File.ReadAllText(Template));
    }

    public class WordDocument
    {
        static readonly Regex Mark = new Regex(@"\[\[(\w+)\]\]");
        readonly string text;
        public WordBookmarks Bookmarks { get; } = new WordBookmarks();

        internal WordDocument(string text)
        {
            this.text = text;
            // A repeated [[Name]] gives one bookmark that fills every place it appears; Word
            // allows each bookmark name only once.
            foreach (Match m in Mark.Matches(text))
                if (!Bookmarks.List.Any(b => b.Is(m.Groups[1].Value))) Bookmarks.List.Add(new WordBookmark(m.Groups[1].Value));
        }

        public void SaveAs(string FileName) =>
            File.WriteAllText(FileName, Mark.Replace(text, m => Bookmarks.Item(m.Groups[1].Value).Range.Text));
    }

    public class WordBookmarks
    {
        internal readonly List<WordBookmark> List = new List<WordBookmark>();
        public int Count => List.Count;
        // By 1-based index or by name.
        public WordBookmark Item(object Index) =>
            Index is string name ? List.First(b => b.Is(name)) : List[Convert.ToInt32(Index) - 1];
    }

    public class WordBookmark
    {
        internal WordBookmark(string name) { Name = name; }
        internal bool Is(string name) => string.Equals(Name, name, StringComparison.OrdinalIgnoreCase);
        public string Name { get; }
        public WordRange Range { get; } = new WordRange();
    }

    public class WordRange
    {
        internal string Text = "";
        public void InsertAfter(string Text) => this.Text += Text;
    }
}
