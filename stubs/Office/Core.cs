// Stand-in for the Office Core library: the enums the add-ins use, and the document properties
// that a stand-in document keeps and saves with its file (the interfaces are 007's MSOCore.cs).
using System.Collections;
using System.Collections.Generic;
using System.Linq;

namespace Microsoft.Office.Core
{
    public enum MsoTriState
    {
        msoTrue = -1,
        msoFalse = 0,
        msoCTrue = 1,
    }

    public enum RibbonControlSize
    {
        RibbonControlSizeRegular = 0,
        RibbonControlSizeLarge = 1,
    }
}

namespace Microsoft.Office.StandIn
{
    using Microsoft.Office.Core;

    /// <summary>Calls into the add-in as Office does: what the add-in lets out is written to the console, and the application goes on.</summary>
    public static class AddInCall
    {
        public static void Run(System.Action call)
        {
            try { call(); }
            catch (System.Exception ex) { System.Console.Error.WriteLine("The add-in let out an exception: " + ex); }
        }
    }

    /// <summary>The host's recent-file list, newest first; enumerated as a copy, so an entry may be deleted while it is walked.</summary>
    public class RecentList : List<Recent>, Microsoft.Office.Interop.Word.RecentFiles
    {
        public void Opened(string path)
        {
            RemoveAll(r => r.FullName == path);
            Insert(0, new Recent(this, path));
        }

        IEnumerator IEnumerable.GetEnumerator() => this.ToList().GetEnumerator();
    }

    public class Recent : Microsoft.Office.Interop.Word.RecentFile, Microsoft.Office.Interop.Excel.RecentFile
    {
        readonly RecentList list;
        internal readonly string FullName;
        internal Recent(RecentList list, string fullName) { this.list = list; FullName = fullName; }
        public string Path => System.IO.Path.GetDirectoryName(FullName);
        public string Name => System.IO.Path.GetFileName(FullName);
        public void Delete() => list.Remove(this);
    }

    /// <summary>A document's custom properties, kept with the open document and saved at the head of its file as "property:name=value" lines.</summary>
    public class Properties : DocumentProperties
    {
        readonly List<Property> items = new List<Property>();

        /// <summary>Takes a saved "property:name=value" line; false for any other line.</summary>
        internal bool Read(string line)
        {
            if (!line.StartsWith("property:") || !line.Contains("=")) return false;
            var at = line.IndexOf('=');
            Add(line.Substring(9, at - 9), false, MsoDocProperties.msoPropertyTypeString, line.Substring(at + 1), null);
            return true;
        }

        internal IEnumerable<string> Lines => items.Select(p => "property:" + p.Name + "=" + p.Value);

        public IEnumerator GetEnumerator() => items.ToList().GetEnumerator();

        public DocumentProperty this[object Index] =>
            Index is string name ? items.FirstOrDefault(p => p.Name == name) ?? throw new System.ArgumentException("No property " + name)
            : items[System.Convert.ToInt32(Index) - 1];

        public DocumentProperty Add(string Name, bool LinkToContent, object Type, object Value, object LinkSource)
        {
            if (items.Any(p => p.Name == Name)) throw new System.ArgumentException("The property " + Name + " exists.");
            var p = new Property(this) { Name = Name, Value = Value };
            items.Add(p);
            return p;
        }

        internal void Remove(Property p) => items.Remove(p);

        // Placeholders for the COM slots the interface leaves out; nothing calls them.
        public void _VtblGap1_1() { }
        public void _VtblGap2_1() { }
    }

    public class Property : DocumentProperty
    {
        readonly Properties owner;
        internal Property(Properties owner) { this.owner = owner; }
        public void Delete() => owner.Remove(this);
        public object Value { get; set; }
        public string Name { get; set; }
        public void _VtblGap1_1() { }
    }
}
