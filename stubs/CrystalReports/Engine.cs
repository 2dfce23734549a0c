// Stand-in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine): a report is a
// plain XML definition (tables, sub-reports, sections with text and field objects, parameters);
// an empty or unreadable .rpt file is a report with one data table. The data and parameters given
// are rendered into a simple PDF (ExportToDisk/ExportToStream/Export) or saved, with the data, as
// such an XML .rpt file that Load reads back.
//
// Definition format:  <report name="Title" locale="1033"> <table name="Data"/> <param name="P" type="System.String">v</param>
//   <section name="Header"><text name="T1" size="12">Some text</text><field name="F1">COLUMN</field></section>
//   <subreport name="HR_A4_P.rpt"> (tables, sections and params of the sub-report) </subreport> </report>
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Xml;
using System.Xml.Linq;
using CrystalDecisions.ReportAppServer.DataDefModel;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        private string _fileName;
        private bool _loaded;
        private ReportDocument _owner;
        private readonly Database _database = new Database();
        private readonly Subreports _subreports = new Subreports();
        private readonly ReportDefinition _definition = new ReportDefinition();
        private readonly DataDefinition _dataDefinition = new DataDefinition();
        private readonly ReportClientDocument _clientDocument = new ReportClientDocument();

        public string Name { get; protected set; } = "Report";

        /// <summary>Setting the file name loads the report, as Load does.</summary>
        public string FileName
        {
            get { return _fileName; }
            set { Load(value); }
        }

        public Database Database { get { Ensure(); return _database; } }
        public Subreports Subreports { get { Ensure(); return _subreports; } }
        public ReportDefinition ReportDefinition { get { Ensure(); return _definition; } }
        /// <summary>Parameter fields of the report and of its sub-reports, in definition order.</summary>
        public DataDefinition DataDefinition { get { Ensure(); return Root._dataDefinition; } }
        public ReportClientDocument ReportClientDocument { get { return Root._clientDocument; } }

        private ReportDocument Root { get { return _owner == null ? this : _owner; } }
        private List<ParameterFieldDefinition> Params { get { return Root._dataDefinition.ParameterFields; } }

        public void Load(string filename)
        {
            // The screens join the report folder and name with a Windows separator.
            filename = filename.Replace('\\', Path.DirectorySeparatorChar);
            // The library throws its own LoadSaveReportException for a path it cannot load, not a
            // FileNotFoundException; callers that catch only the library's exception types will
            // not catch this one.
            if (!File.Exists(filename)) throw new FileNotFoundException("Report file not found.", filename);
            _fileName = filename;
            Name = Path.GetFileNameWithoutExtension(filename);
            using (var loStream = File.OpenRead(filename)) Read(loStream);
        }

        /// <summary>Where the definition of a report that was never loaded comes from.</summary>
        protected virtual Stream OpenDefinition() { return null; }

        private void Ensure()
        {
            if (_loaded || _owner != null) return;
            using (var loStream = OpenDefinition()) Read(loStream);
        }

        private void Read(Stream poStream)
        {
            Clear();
            _loaded = true;
            XElement loRoot = null;
            if (poStream != null)
            {
                // A file that is not XML is silently read as a blank one-table report here,
                // whereas the library refuses a file that is not a valid report and throws
                // LoadSaveReportException.
                try { loRoot = XElement.Load(poStream); } catch (XmlException) { }
            }
            if (loRoot != null)
            {
                Name = (string)loRoot.Attribute("name") ?? Name;
                _clientDocument.LocaleID = (CeLocale)((int?)loRoot.Attribute("locale") ?? 0);
                ReadDefinition(loRoot);
            }
            if (_database.Tables.Count == 0) _database.Tables.Add(new Table("Table1"));
        }

        private void ReadDefinition(XElement poElement)
        {
            foreach (var loItem in poElement.Elements())
            {
                string lcName = (string)loItem.Attribute("name") ?? "";
                switch (loItem.Name.LocalName)
                {
                    case "table":
                        var loTable = new Table(lcName);
                        var loData = loItem.Elements().FirstOrDefault();
                        if (loData != null)
                        {
                            loTable.Data = new DataTable();
                            using (var loReader = loData.CreateReader()) loTable.Data.ReadXml(loReader);
                        }
                        _database.Tables.Add(loTable);
                        break;
                    case "param":
                        string lcType = (string)loItem.Attribute("type");
                        Type loType = lcType == null ? null : Type.GetType(lcType);
                        object loValue = loItem.Value;
                        if (loType != null && typeof(IConvertible).IsAssignableFrom(loType))
                            loValue = Convert.ChangeType(loItem.Value, loType, CultureInfo.InvariantCulture);
                        Params.Add(new ParameterFieldDefinition(lcName, (string)loItem.Attribute("report") ?? (_owner == null ? "" : Name), loValue));
                        break;
                    case "section":
                        var loSection = new Section(lcName);
                        foreach (var loObj in loItem.Elements())
                            loSection.ReportObjects.Add(new ReportObject((string)loObj.Attribute("name") ?? "",
                                loObj.Name.LocalName == "field" ? ReportObjectKind.FieldObject : ReportObjectKind.TextObject,
                                loObj.Value, (float?)loObj.Attribute("size") ?? 9f));
                        _definition.Sections.Add(loSection);
                        break;
                    case "subreport":
                        var loSub = new ReportDocument { _owner = this, Name = lcName, _loaded = true };
                        loSub.ReadDefinition(loItem);
                        _subreports.Add(loSub);
                        break;
                }
            }
        }

        private XElement WriteDefinition()
        {
            var loElement = new XElement(_owner == null ? "report" : "subreport", new XAttribute("name", Name),
                _owner == null && _clientDocument.LocaleID != 0 ? new XAttribute("locale", (int)_clientDocument.LocaleID) : null);
            foreach (var loSection in _definition.Sections)
                loElement.Add(new XElement("section", new XAttribute("name", loSection.Name),
                    loSection.ReportObjects.Select(o => new XElement(o.Kind == ReportObjectKind.FieldObject ? "field" : "text",
                        new XAttribute("name", o.Name), new XAttribute("size", o.Font.Size), o.Text))));
            foreach (var loTable in _database.Tables)
            {
                var loTableElement = new XElement("table", new XAttribute("name", loTable.Name));
                if (loTable.Data != null)
                {
                    var loWriter = new StringWriter();
                    loTable.Data.WriteXml(loWriter, XmlWriteMode.WriteSchema);
                    loTableElement.Add(XElement.Parse(loWriter.ToString()));
                }
                loElement.Add(loTableElement);
            }
            if (_owner == null)
                foreach (var loParam in Params)
                    loElement.Add(new XElement("param", new XAttribute("name", loParam.Name), new XAttribute("report", loParam.ReportName),
                        loParam.Value == null ? null : new XAttribute("type", loParam.Value.GetType().FullName),
                        Convert.ToString(loParam.Value, CultureInfo.InvariantCulture)));
            foreach (var loSub in _subreports) loElement.Add(loSub.WriteDefinition());
            return loElement;
        }

        /// <summary>Gives the first table its data (a DataSet fills the tables in order); a report
        /// short of tables gets new ones.</summary>
        public void SetDataSource(object dataSource)
        {
            var loSet = dataSource as DataSet;
            var laSources = loSet == null ? new[] { dataSource } : loSet.Tables.Cast<object>().ToArray();
            for (int i = 0; i < laSources.Length; i++)
            {
                if (i >= Database.Tables.Count) _database.Tables.Add(new Table(loSet == null ? "Table1" : loSet.Tables[i].TableName));
                _database.Tables[i].SetDataSource(laSources[i]);
            }
        }

        public void SetParameterValue(string name, object val)
        {
            SetParameterValue(name, val, _owner == null ? "" : Name);
        }

        /// <summary>Sets a parameter of the named sub-report; a parameter not yet defined is added.</summary>
        public void SetParameterValue(string name, object val, string subreport)
        {
            Ensure();
            subreport = subreport ?? "";
            var loParam = Params.FirstOrDefault(p => p.ReportName == subreport && string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase));
            // An unknown parameter name is added here as a new parameter, so a misspelt name
            // passes quietly; the library throws when the name is not a parameter of the report.
            if (loParam == null) Params.Add(new ParameterFieldDefinition(name, subreport, val));
            else loParam.Value = val;
        }

        public ReportDocument OpenSubreport(string subreportName) { return Subreports[subreportName]; }

        public void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            using (var loStream = ExportToStream(formatType))
            using (var loFile = File.Create(fileName))
                loStream.CopyTo(loFile);
        }

        public Stream ExportToStream(ExportFormatType formatType)
        {
            Ensure();
            var loStream = new MemoryStream();
            // Only PDF and the report's own format are produced; the library can also export to
            // formats such as Excel, Word, rich text and HTML.
            if (formatType == ExportFormatType.PortableDocFormat) ReportRender.WritePdf(this, loStream);
            else if (formatType == ExportFormatType.CrystalReport) WriteDefinition().Save(loStream);
            else throw new NotSupportedException("Export format " + formatType + " is not supported.");
            loStream.Position = 0;
            return loStream;
        }

        public void Export(ExportOptions options)
        {
            var loDisk = options.DestinationOptions as DiskFileDestinationOptions;
            if (options.ExportDestinationType != ExportDestinationType.DiskFile || loDisk == null)
                throw new NotSupportedException("Only export to a disk file is supported.");
            ExportToDisk(options.ExportFormatType, loDisk.DiskFileName);
        }

        /// <summary>The data is read when the report is rendered, so nothing is cached to refresh.</summary>
        public void Refresh() { }

        public void Close() { Clear(); _loaded = false; }

        private void Clear()
        {
            _database.Tables.Clear();
            _subreports.Clear();
            _definition.Sections.Clear();
            if (_owner == null) _dataDefinition.ParameterFields.Clear();
        }

        internal CultureInfo Culture
        {
            get
            {
                int liLocale = (int)ReportClientDocument.LocaleID;
                try { return liLocale == 0 ? CultureInfo.CurrentCulture : new CultureInfo(liLocale); }
                catch (ArgumentException) { return CultureInfo.CurrentCulture; }
            }
        }

        internal IEnumerable<ParameterFieldDefinition> OwnParameters
        {
            get { string lcName = _owner == null ? "" : Name; return Params.Where(p => p.ReportName == lcName); }
        }
    }

    /// <summary>A report built into the calling assembly: its definition is the embedded
    /// resource FullResourceName, or the one-table default where there is none.</summary>
    public class ReportClass : ReportDocument
    {
        public virtual string ResourceName { get; set; }
        public virtual bool NewGenerator { get; set; }
        public virtual string FullResourceName { get; set; }

        protected override Stream OpenDefinition()
        {
            if (ResourceName != null) Name = Path.GetFileNameWithoutExtension(ResourceName);
            return FullResourceName == null ? null : GetType().Assembly.GetManifestResourceStream(FullResourceName);
        }
    }

    public class Database
    {
        public Tables Tables { get; } = new Tables();
    }

    public class Tables : List<Table>
    {
        public Table this[string name] { get { return Find(t => string.Equals(t.Name, name, StringComparison.OrdinalIgnoreCase)); } }
    }

    public class Table
    {
        internal DataTable Data;
        public string Name { get; private set; }
        internal Table(string name) { Name = name; }

        /// <summary>Takes a DataSet (its first table), a DataTable, a list of objects (one column per
        /// public property or field) or one object; Nothing clears the data.</summary>
        public void SetDataSource(object val)
        {
            if (val == null) { Data = null; return; }
            if (val is DataSet) val = ((DataSet)val).Tables[0];
            var loTable = val as DataTable;
            Data = loTable != null ? loTable.Copy() : ToTable(val is IEnumerable && !(val is string) ? (IEnumerable)val : new[] { val });
            if (string.IsNullOrEmpty(Data.TableName)) Data.TableName = string.IsNullOrEmpty(Name) ? "Table1" : Name;
        }

        private static bool IsSimple(Type t)
        {
            return t.IsPrimitive || t == typeof(string) || t == typeof(decimal) || t == typeof(DateTime) || t == typeof(byte[]) || t == typeof(Guid) || t == typeof(TimeSpan);
        }

        private static DataTable ToTable(IEnumerable poItems)
        {
            var loTable = new DataTable();
            var laItems = poItems.Cast<object>().ToList();
            var loFirst = laItems.FirstOrDefault(x => x != null);
            if (loFirst == null) return loTable;
            var loType = loFirst.GetType();
            var laMembers = new List<MemberInfo>();
            if (IsSimple(loType)) loTable.Columns.Add("Value", loType);
            else
            {
                laMembers.AddRange(loType.GetProperties(BindingFlags.Public | BindingFlags.Instance).Where(p => p.CanRead && p.GetIndexParameters().Length == 0));
                laMembers.AddRange(loType.GetFields(BindingFlags.Public | BindingFlags.Instance));
                // a list member (GSM04300StreamDTO's Journal and Category) is no field of a printed row
                laMembers.RemoveAll(m => { var t = m is PropertyInfo ? ((PropertyInfo)m).PropertyType : ((FieldInfo)m).FieldType; return !IsSimple(t) && typeof(IEnumerable).IsAssignableFrom(t); });
                foreach (var loMember in laMembers)
                {
                    var loMemberType = loMember is PropertyInfo ? ((PropertyInfo)loMember).PropertyType : ((FieldInfo)loMember).FieldType;
                    loMemberType = Nullable.GetUnderlyingType(loMemberType) ?? loMemberType;
                    loTable.Columns.Add(loMember.Name, IsSimple(loMemberType) ? loMemberType : typeof(string));
                }
            }
            foreach (var loItem in laItems.Where(x => x != null))
            {
                var loRow = loTable.NewRow();
                if (laMembers.Count == 0) loRow[0] = loItem;
                for (int i = 0; i < laMembers.Count; i++)
                {
                    object loValue = laMembers[i] is PropertyInfo ? ((PropertyInfo)laMembers[i]).GetValue(loItem, null) : ((FieldInfo)laMembers[i]).GetValue(loItem);
                    if (loValue != null && loTable.Columns[i].DataType == typeof(string)) loValue = loValue.ToString();
                    loRow[i] = loValue ?? DBNull.Value;
                }
                loTable.Rows.Add(loRow);
            }
            return loTable;
        }
    }

    public class Subreports : List<ReportDocument>
    {
        public ReportDocument this[string name] { get { return Find(r => string.Equals(r.Name, name, StringComparison.OrdinalIgnoreCase)); } }
    }

    public class ReportDefinition
    {
        public Sections Sections { get; } = new Sections();
    }

    public class Sections : List<Section>
    {
        public Section this[string name] { get { return Find(s => s.Name == name); } }
    }

    public class Section
    {
        public string Name { get; private set; }
        public ReportObjects ReportObjects { get; } = new ReportObjects();
        internal Section(string name) { Name = name; }
    }

    public class ReportObjects : List<ReportObject>
    {
        public ReportObject this[string name] { get { return Find(o => o.Name == name); } }
    }

    /// <summary>A text object (fixed text) or a field object (a column of the report's data).</summary>
    public class ReportObject
    {
        public string Name { get; private set; }
        public ReportObjectKind Kind { get; private set; }
        /// <summary>The fixed text, or the data column a field object shows.</summary>
        public string Text { get; set; }
        public Font Font { get; private set; }

        internal ReportObject(string name, ReportObjectKind kind, string text, float size)
        {
            Name = name; Kind = kind; Text = text; Font = new Font(FontFamily.GenericSansSerif, size);
        }

        /// <summary>
        /// Only the size of a text object's font reaches the PDF. The family and style are ignored,
        /// because every block is drawn in the one "Report" family, and field objects are never
        /// drawn, so a font applied to them changes nothing. The library renders the font as
        /// applied.
        /// </summary>
        public void ApplyFont(Font font) { Font = font; }
    }

    public class DataDefinition
    {
        public List<ParameterFieldDefinition> ParameterFields { get; } = new List<ParameterFieldDefinition>();
    }

    public class ParameterFieldDefinition : IParameterField
    {
        public string Name { get; private set; }
        /// <summary>The sub-report the parameter belongs to; "" for the main report.</summary>
        public string ReportName { get; private set; }
        public object Value { get; set; }
        internal ParameterFieldDefinition(string name, string reportName, object value) { Name = name; ReportName = reportName; Value = value; }
    }
}
