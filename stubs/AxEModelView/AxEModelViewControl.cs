// Stand-in for the eDrawings viewer control's Windows Forms wrapper, a renderer that is not rebuilt
// here. It reads the stand-in documents (README.md), keeps the state that the program sets and
// draws nothing: it has no window of its own.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Linq;
using EModelView;

[assembly: InternalsVisibleTo("Tools.Tests")]

namespace AxEModelView
{
    public class _IEModelViewControlEvents_OnFinishedLoadingDocumentEvent
    {
        public string FileName;

        public _IEModelViewControlEvents_OnFinishedLoadingDocumentEvent(string FileName)
        {
            this.FileName = FileName;
        }
    }

    public delegate void _IEModelViewControlEvents_OnFinishedLoadingDocumentEventHandler(object sender, _IEModelViewControlEvents_OnFinishedLoadingDocumentEvent e);

    public class AxEModelViewControl : AxHost
    {
        private XElement document;
        internal int configuration;
        internal int sheet;
        internal EMVAnimateAction animation;

        public AxEModelViewControl() : base("7edd877a-ef22-4051-bf0a-5d04a8580088")
        {
            FileName = "";
        }

        /// <summary>Mono's AxHost can't make the ActiveX window off Windows.</summary>
        protected override void CreateHandle()
        {
        }

        public event _IEModelViewControlEvents_OnFinishedLoadingDocumentEventHandler OnFinishedLoadingDocument;

        public string FileName { get; private set; }

        public EMVViewOrientation ViewOrientation { get; set; }

        public EMVOperators ViewOperator { get; set; }

        /// <summary>Loads the file (a file that is no stand-in document shows no data) and says so.</summary>
        public void OpenDoc(string FileName, bool IsTemp, bool PromptToSave, bool ReadOnly, string CommandString)
        {
            try
            {
                document = XDocument.Load(FileName).Root;
            }
            catch (Exception e) when (e is IOException || e is UnauthorizedAccessException || e is System.Xml.XmlException)
            {
                document = null;
            }
            this.FileName = FileName;
            configuration = 0;
            sheet = 0;
            animation = EMVAnimateAction.eMVNotAnimating;
            if (OnFinishedLoadingDocument != null) OnFinishedLoadingDocument(this, new _IEModelViewControlEvents_OnFinishedLoadingDocumentEvent(FileName));
        }

        public void CloseActiveDoc(string CommandString)
        {
            document = null;
            FileName = "";
        }

        private IEnumerable<XElement> Items(string name)
        {
            return document == null ? Enumerable.Empty<XElement>() : document.Elements(name);
        }

        public int ConfigurationCount { get { return Items("Configuration").Count(); } }

        public string ConfigurationName(int index) { return (string)Items("Configuration").ElementAt(index).Attribute("Name"); }

        public int SheetCount { get { return Items("Sheet").Count(); } }

        public string SheetName(int index) { return (string)Items("Sheet").ElementAt(index).Attribute("Name"); }

        public void ShowConfiguration(int index) { configuration = index; }

        public void ShowSheet(int index) { sheet = index; }

        public void Animate(EMVAnimateAction action) { animation = action; }

        /// <summary>
        /// The shown configuration's volume, area, mass, or density (mass / volume); -1 where it has
        /// no mass data.
        /// </summary>
        public double MassProperty(EMVMassProperty property)
        {
            XElement shown = Items("Configuration").ElementAtOrDefault(configuration);
            if (shown == null || !new[] { "Volume", "Area", "Mass" }.Any(k => shown.Attribute(k) != null)) return -1;
            Func<string, double> value = k => double.Parse((string)shown.Attribute(k) ?? "0", CultureInfo.InvariantCulture);
            switch (property)
            {
                case EMVMassProperty.eMVVolume: return value("Volume");
                case EMVMassProperty.eMVSurfaceArea: return value("Area");
                case EMVMassProperty.eMVDensity: return value("Mass") / value("Volume");
                default: return value("Mass");
            }
        }

        /// <summary>
        /// Writes the open file to SaveName or, when that is empty, beside it with the eDrawings
        /// extension of its type.
        /// </summary>
        public void Save(string SaveName, bool SaveAs, string CommandString)
        {
            if (FileName == "") return;
            string target = SaveName;
            if (string.IsNullOrEmpty(target))
            {
                switch (Path.GetExtension(FileName).ToUpperInvariant())
                {
                    case ".SLDASM": case ".ASMDOT": case ".EASM": target = Path.ChangeExtension(FileName, ".EASM"); break;
                    case ".SLDDRW": case ".DRWDOT": case ".EDRW": target = Path.ChangeExtension(FileName, ".EDRW"); break;
                    default: target = Path.ChangeExtension(FileName, ".EPRT"); break;
                }
            }
            if (!string.Equals(Path.GetFullPath(target), Path.GetFullPath(FileName), StringComparison.Ordinal)) File.Copy(FileName, target, true);
        }

        /// <summary>There is no printer here: says on standard output what would be printed.</summary>
        public void Print2(bool ShowDialog, string FileName, bool shaded, bool draftQuality, bool color, EMVPrintType scaleToFit)
        {
            Console.WriteLine("Print2: {0} (dialog {1}, to file '{2}', shaded {3}, draft {4}, colour {5}, {6})",
                this.FileName, ShowDialog, FileName, shaded, draftQuality, color, scaleToFit);
        }
    }
}
