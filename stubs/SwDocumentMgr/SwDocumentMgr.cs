// Stand-in for the Document Manager, the CAD system's library that can't be had here. It reads and
// writes the stand-in documents: XML files with the CAD system's extensions (README.md shows one).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Xml.Linq;

namespace SwDocumentMgr
{
    public enum SwDmDocumentType { swDmDocumentUnknown, swDmDocumentPart, swDmDocumentAssembly, swDmDocumentDrawing }

    public enum SwDmDocumentOpenError { swDmDocumentOpenErrorNone, swDmDocumentOpenErrorFail }

    public enum SwDmCustomInfoType { swDmCustomInfoUnknown, swDmCustomInfoText, swDmCustomInfoDate, swDmCustomInfoNumber, swDmCustomInfoYesOrNo }

    public enum SwDmMassPropError { swDmMassPropErrorNone, swDmMassPropErrorNoData }

    public enum SwDmPreviewError { swDmPreviewNoError, swDmPreviewErrorNoPreview }

    public enum SwDmReferenceStatus { swDmReferenceExists, swDmReferenceExistsWin8_3, swDmReferenceMissing }

    [Flags]
    public enum SwDmSearchFilters { SwDmSearchForPart = 1, SwDmSearchForAssembly = 2, SwDmSearchForDrawing = 4 }

    public class SwDMApplication
    {
        /// <summary>
        /// The document, or null with a failed status: a missing or unreadable file, or one whose
        /// extension is not of the type asked for (eDrawings, DXF and DWG files are none).
        /// </summary>
        public SwDMDocument8 GetDocument(string FullPathName, SwDmDocumentType docType, bool readOnly, out SwDmDocumentOpenError result)
        {
            result = SwDmDocumentOpenError.swDmDocumentOpenErrorFail;
            if (docType == SwDmDocumentType.swDmDocumentUnknown || docType != TypeOf(FullPathName)) return null;
            XDocument xml = Load(FullPathName);
            if (xml == null) return null;
            result = SwDmDocumentOpenError.swDmDocumentOpenErrorNone;
            return new SwDMDocument8(Path.GetFullPath(FullPathName), xml, readOnly);
        }

        public SwDMSearchOption GetSearchOptionObject()
        {
            return new SwDMSearchOption();
        }

        internal static SwDmDocumentType TypeOf(string path)
        {
            switch (Path.GetExtension(path).ToUpperInvariant())
            {
                case ".SLDPRT": case ".PRTDOT": case ".SLDLFP": return SwDmDocumentType.swDmDocumentPart;
                case ".SLDASM": case ".ASMDOT": return SwDmDocumentType.swDmDocumentAssembly;
                case ".SLDDRW": case ".DRWDOT": return SwDmDocumentType.swDmDocumentDrawing;
                default: return SwDmDocumentType.swDmDocumentUnknown;
            }
        }

        /// <summary>The whole file is read at once, so an open document holds no lock on it.</summary>
        internal static XDocument Load(string path)
        {
            try
            {
                XDocument xml = XDocument.Load(path);
                return xml.Root.Name == "Document" ? xml : null;
            }
            catch (Exception e) when (e is IOException || e is UnauthorizedAccessException || e is System.Xml.XmlException || e is ArgumentException || e is NotSupportedException)
            {
                return null;
            }
        }
    }

    public class SwDMDocument8 : PropertyOwner
    {
        private readonly string path;
        private readonly XDocument xml;
        private readonly bool readOnly;

        internal SwDMDocument8(string path, XDocument xml, bool readOnly) : base(xml.Root)
        {
            this.path = path;
            this.xml = xml;
            this.readOnly = readOnly;
        }

        private string Text(string name) { return (string)xml.Root.Attribute(name) ?? ""; }

        private bool Flag(string name) { return string.Equals(Text(name), "True", StringComparison.OrdinalIgnoreCase); }

        public string Author { get { return Text("Author"); } }
        public string Comments { get { return Text("Comments"); } }
        public string CreationDate { get { return Text("CreationDate"); } }
        public string FullName { get { return path; } }
        public string Keywords { get { return Text("Keywords"); } }
        public string LastSavedBy { get { return Text("LastSavedBy"); } }
        public string LastSavedDate { get { return Text("LastSavedDate"); } }
        public string Subject { get { return Text("Subject"); } }
        public string Title { get { return Text("Title"); } }
        public bool ToolboxPart { get { return Flag("ToolboxPart"); } }
        public SwDMConfigurationMgr ConfigurationManager { get { return new SwDMConfigurationMgr(xml.Root, Path.GetDirectoryName(path)); } }

        public int GetVersion() { return PropertyOwner.Number(xml.Root, "Version"); }
        public bool IsSmartComponentDocument() { return Flag("SmartComponent"); }
        public bool IsDetachedDrawing() { return Flag("Detached"); }
        public int GetHyperLinksCount() { return PropertyOwner.Number(xml.Root, "HyperLinks"); }
        public int GetSheetCount() { return xml.Root.Elements("Sheet").Count(); }

        /// <summary>The sheets' names, or null for a document without sheets.</summary>
        public string[] GetSheetNames()
        {
            string[] names = xml.Root.Elements("Sheet").Select(s => (string)s.Attribute("Name") ?? "").ToArray();
            return names.Length == 0 ? null : names;
        }

        /// <summary>Writes the document back to its file; refused when it was opened read-only.</summary>
        public bool Save()
        {
            if (readOnly) return false;
            xml.Save(path);
            return true;
        }

        /// <summary>Nothing to release: the file was read whole at open.</summary>
        public void CloseDoc() { }

        /// <summary>
        /// The documents of the search paths and their subfolders, of the filtered types, whose
        /// references name this file.
        /// </summary>
        public string[] WhereUsed(SwDMSearchOption search)
        {
            string name = Path.GetFileName(path);
            return search.Documents()
                .Where(file => !string.Equals(Path.GetFullPath(file), path, StringComparison.OrdinalIgnoreCase))
                .Where(file => References(SwDMApplication.Load(file), Path.GetDirectoryName(file))
                    .Any(reference => string.Equals(Path.GetFileName(reference), name, StringComparison.OrdinalIgnoreCase)))
                .ToArray();
        }

        /// <summary>
        /// Each reference of the filtered types, where it points or else found by its name in a
        /// search path (exists), or where it points (missing); status holds the states in order.
        /// </summary>
        public string[] GetAllExternalReferences2(SwDMSearchOption search, out object status)
        {
            var names = new List<string>();
            var states = new List<SwDmReferenceStatus>();
            foreach (string reference in References(xml, Path.GetDirectoryName(path)).Where(search.Accepts))
            {
                string found = File.Exists(reference) ? reference : search.Find(Path.GetFileName(reference));
                names.Add(found ?? reference);
                states.Add(found == null ? SwDmReferenceStatus.swDmReferenceMissing : SwDmReferenceStatus.swDmReferenceExists);
            }
            status = states.ToArray();
            return names.ToArray();
        }

        private static IEnumerable<string> References(XDocument document, string folder)
        {
            if (document == null) return Enumerable.Empty<string>();
            return document.Root.Elements("Reference").Select(r => Path.GetFullPath(Path.Combine(folder, (string)r.Attribute("Path") ?? "")));
        }
    }

    public class SwDMConfigurationMgr
    {
        private readonly XElement document;
        private readonly string folder;

        internal SwDMConfigurationMgr(XElement document, string folder)
        {
            this.document = document;
            this.folder = folder;
        }

        private IEnumerable<XElement> Configurations { get { return document.Elements("Configuration"); } }

        public int GetConfigurationCount() { return Configurations.Count(); }

        public string[] GetConfigurationNames() { return Configurations.Select(c => (string)c.Attribute("Name") ?? "").ToArray(); }

        /// <summary>The configuration of that name, or null.</summary>
        public SwDMConfiguration5 GetConfigurationByName(string name)
        {
            XElement configuration = Configurations.FirstOrDefault(c => (string)c.Attribute("Name") == name);
            return configuration == null ? null : new SwDMConfiguration5(configuration, folder);
        }

        /// <summary>The configuration marked active, else the first, else "".</summary>
        public string GetActiveConfigurationName()
        {
            XElement active = Configurations.FirstOrDefault(c => string.Equals((string)c.Attribute("Active"), "True", StringComparison.OrdinalIgnoreCase))
                ?? Configurations.FirstOrDefault();
            return active == null ? "" : (string)active.Attribute("Name") ?? "";
        }
    }

    public class SwDMConfiguration5 : PropertyOwner
    {
        private readonly XElement configuration;
        private readonly string folder;

        internal SwDMConfiguration5(XElement configuration, string folder) : base(configuration)
        {
            this.configuration = configuration;
            this.folder = folder;
        }

        public int GetBodiesCount() { return PropertyOwner.Number(configuration, "Bodies"); }

        /// <summary>
        /// Index 3 the volume (m3), 4 the area (m2), 5 the mass (kg); no centre of mass is kept, so
        /// 0 to 2 stay 0. An error and null where the configuration has none of the three.
        /// </summary>
        public double[] GetMassProperties(out SwDmMassPropError error)
        {
            string[] keys = { "Volume", "Area", "Mass" };
            if (!keys.Any(k => configuration.Attribute(k) != null))
            {
                error = SwDmMassPropError.swDmMassPropErrorNoData;
                return null;
            }
            error = SwDmMassPropError.swDmMassPropErrorNone;
            return new double[] { 0, 0, 0 }.Concat(keys.Select(k => double.Parse((string)configuration.Attribute(k) ?? "0", CultureInfo.InvariantCulture))).ToArray();
        }

        /// <summary>The configuration's Preview image, a file beside the document, or an error.</summary>
        public stdole.StdPicture GetPreviewBitmap(out SwDmPreviewError error)
        {
            error = SwDmPreviewError.swDmPreviewErrorNoPreview;
            string preview = (string)configuration.Attribute("Preview");
            if (preview == null || !File.Exists(Path.Combine(folder, preview))) return null;
            try
            {
                using (var bitmap = new Bitmap(Path.Combine(folder, preview)))
                {
                    error = SwDmPreviewError.swDmPreviewNoError;
                    return new stdole.StdPicture(bitmap.GetHbitmap().ToInt64());
                }
            }
            catch (ArgumentException)
            {
                return null;
            }
        }
    }

    public class SwDMSearchOption
    {
        private readonly List<string> paths = new List<string>();

        public SwDMSearchOption()
        {
            SearchFilters = SwDmSearchFilters.SwDmSearchForPart | SwDmSearchFilters.SwDmSearchForAssembly | SwDmSearchFilters.SwDmSearchForDrawing;
        }

        public SwDmSearchFilters SearchFilters { get; set; }

        public void ClearAllSearchPaths() { paths.Clear(); }

        public void AddSearchPath(string path) { paths.Add(path); }

        internal bool Accepts(string file)
        {
            switch (SwDMApplication.TypeOf(file))
            {
                case SwDmDocumentType.swDmDocumentPart: return SearchFilters.HasFlag(SwDmSearchFilters.SwDmSearchForPart);
                case SwDmDocumentType.swDmDocumentAssembly: return SearchFilters.HasFlag(SwDmSearchFilters.SwDmSearchForAssembly);
                case SwDmDocumentType.swDmDocumentDrawing: return SearchFilters.HasFlag(SwDmSearchFilters.SwDmSearchForDrawing);
                default: return false;
            }
        }

        /// <summary>The first file of that name, in any case, directly in a search path, or null.</summary>
        internal string Find(string name)
        {
            return paths.Where(Directory.Exists)
                .SelectMany(p => Directory.GetFiles(p))
                .FirstOrDefault(f => string.Equals(Path.GetFileName(f), name, StringComparison.OrdinalIgnoreCase));
        }

        /// <summary>The documents of the filtered types in the search paths and their subfolders.</summary>
        internal IEnumerable<string> Documents()
        {
            return paths.Where(Directory.Exists)
                .SelectMany(p => Directory.GetFiles(p, "*", SearchOption.AllDirectories))
                .Where(Accepts);
        }
    }

    /// <summary>
    /// The custom properties of a document or a configuration: Property elements with a Name, a
    /// Type (Text, Date, Number or YesOrNo; Text when left out) and a Value, which is also the
    /// evaluated value.
    /// </summary>
    public abstract class PropertyOwner
    {
        private const string TypePrefix = "swDmCustomInfo";
        private readonly XElement owner;

        internal PropertyOwner(XElement owner)
        {
            this.owner = owner;
        }

        internal static int Number(XElement element, string name)
        {
            return int.Parse((string)element.Attribute(name) ?? "0", CultureInfo.InvariantCulture);
        }

        private XElement Find(string name)
        {
            return owner.Elements("Property").FirstOrDefault(p => string.Equals((string)p.Attribute("Name"), name, StringComparison.OrdinalIgnoreCase));
        }

        private static SwDmCustomInfoType TypeOf(XElement property)
        {
            SwDmCustomInfoType type;
            return Enum.TryParse(TypePrefix + ((string)property.Attribute("Type") ?? "Text"), out type) ? type : SwDmCustomInfoType.swDmCustomInfoUnknown;
        }

        private static string ValueOf(XElement property) { return (string)property.Attribute("Value") ?? ""; }

        public void GetAllCustomPropertyNamesAndValues(out object names, out object types, out object linkedTo, out object values)
        {
            XElement[] properties = owner.Elements("Property").ToArray();
            names = properties.Select(p => (string)p.Attribute("Name") ?? "").ToArray();
            types = properties.Select(TypeOf).ToArray();
            linkedTo = properties.Select(ValueOf).ToArray();
            values = properties.Select(ValueOf).ToArray();
        }

        public string GetCustomProperty(string name, out SwDmCustomInfoType type)
        {
            XElement property = Find(name);
            type = property == null ? SwDmCustomInfoType.swDmCustomInfoUnknown : TypeOf(property);
            return property == null ? null : ValueOf(property);
        }

        public bool AddCustomProperty(string name, SwDmCustomInfoType type, string value)
        {
            if (string.IsNullOrEmpty(name) || Find(name) != null) return false;
            owner.Add(new XElement("Property", new XAttribute("Name", name),
                new XAttribute("Type", type.ToString().Substring(TypePrefix.Length)), new XAttribute("Value", value ?? "")));
            return true;
        }

        public bool SetCustomProperty(string name, string value)
        {
            XElement property = Find(name);
            if (property == null) return false;
            property.SetAttributeValue("Value", value ?? "");
            return true;
        }

        public bool DeleteCustomProperty(string name)
        {
            XElement property = Find(name);
            if (property == null) return false;
            property.Remove();
            return true;
        }
    }
}
