// A replacement of the ActiveReports section-report engine: the report, its sections, fields and
// page settings, and the DDCssLib style sheet, as the program's report designers and code use
// them. Written from the program's calls only. Sizes are in inches.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using GrapeCity.ActiveReports.Document;
using GrapeCity.ActiveReports.Document.Section;
using GrapeCity.ActiveReports.SectionReportModel;

namespace DDCssLib
{
    /// <summary>A named CSS-like rule (Normal, Heading1 ...), optionally based on another.</summary>
    public class StyleSheetRule
    {
        public StyleSheetRule(string cssText, string name) : this(cssText, name, null) { }
        public StyleSheetRule(string cssText, string name, string basedOn)
        {
            CssText = cssText ?? string.Empty; Name = name; BasedOn = basedOn;
        }
        internal string CssText { get; }
        internal string Name { get; }
        internal string BasedOn { get; }
    }

    public class StyleSheet
    {
        internal readonly List<StyleSheetRule> Rules = new List<StyleSheetRule>();
        public void Add(StyleSheetRule rule) => Rules.Add(rule);

        /// <summary>The "Normal" rule's text, the base style of every control.</summary>
        internal string Normal => Rules.Find(r => r.Name == "Normal")?.CssText ?? string.Empty;
    }
}

namespace GrapeCity.ActiveReports
{
    /// <summary>A banded report: sections laid out over the records of DataSource by Run().</summary>
    public class SectionReport : Component, ISupportInitialize
    {
        public enum ReportState { Created, Completed }

        public class FetchEventArgs : EventArgs
        {
            public bool EOF { get; set; }
        }

        public delegate void FetchEventHandler(object sender, FetchEventArgs eArgs);

        public event EventHandler ReportStart;
        public event EventHandler DataInitialize;
        public event FetchEventHandler FetchData;

        public SectionReport()
        {
            Document = new SectionDocument();
        }

        public PageSettings PageSettings { get; } = new PageSettings();
        public SectionCollection Sections { get; } = new SectionCollection();
        public DDCssLib.StyleSheet StyleSheet { get; } = new DDCssLib.StyleSheet();
        public FieldCollection Fields { get; } = new FieldCollection();
        public float PrintWidth { get; set; } = 6.5f;
        public object DataSource { get; set; }
        public string DataMember { get; set; } = string.Empty;
        public bool MasterReport { get; set; }
        public Image Watermark { get; set; }
        public PictureAlignment WatermarkAlignment { get; set; }
        public SectionDocument Document { get; private set; }
        public ReportState State { get; internal set; }
        /// <summary>The number of the page being laid out (1 for the first).</summary>
        public int PageNumber { get; internal set; }
        /// <summary>The page being laid out.</summary>
        public Page CurrentPage { get; internal set; }

        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>Lays the report out into Document, synchronously.</summary>
        public void Run()
        {
            // The document is kept (its printer may be set before the run); its pages are laid anew.
            Document.Pages.Clear();
            if (string.IsNullOrEmpty(Document.Name)) Document.Name = GetType().Name;
            new ReportEngine(this).RunPaged();
            State = ReportState.Completed;
        }

        internal void RaiseReportStart() => ReportStart?.Invoke(this, EventArgs.Empty);
        internal void RaiseDataInitialize() => DataInitialize?.Invoke(this, EventArgs.Empty);
        internal bool RaiseFetchData(bool blnEOF)
        {
            var e = new FetchEventArgs { EOF = blnEOF };
            FetchData?.Invoke(this, e);
            return e.EOF;
        }
    }

    /// <summary>Printing of a laid-out document (called as a static or as an extension).</summary>
    public static class PrintExtension
    {
        public static bool Print(this SectionDocument document, bool showPrintDialog, bool showPrintProgressDialog)
            => document.PrintPages(showPrintDialog);
    }
}

namespace GrapeCity.ActiveReports.SectionReportModel
{
    public enum NewPage { None, Before, After }
    public enum RepeatStyle { None, OnPage, OnPageIncludeNoDetail }
    public enum GroupKeepTogether { None, FirstDetail, All }
    /// <summary>Columns of a detail fill across, then down.</summary>
    public enum ColumnDirection { AcrossDown }

    public class Field
    {
        internal Field(string name) { Name = name; }
        internal string Name { get; }
        public object Value { get; set; }
    }

    /// <summary>The current record's values by name; filled from the data source, plus the names
    /// the report adds.</summary>
    public class FieldCollection : IEnumerable
    {
        private readonly List<Field> mlst = new List<Field>();
        private readonly Dictionary<string, Field> mdic = new Dictionary<string, Field>(StringComparer.OrdinalIgnoreCase);

        public Field this[string name]
        {
            get
            {
                if (name != null && mdic.TryGetValue(name, out var f)) return f;
                throw new ArgumentException("The report has no field named '" + name + "'.", nameof(name));
            }
        }

        public void Add(string name)
        {
            if (mdic.ContainsKey(name)) return;
            var f = new Field(name);
            mlst.Add(f);
            mdic.Add(name, f);
        }

        internal bool Contains(string name) => name != null && mdic.ContainsKey(name);
        public int Count => mlst.Count;
        public IEnumerator GetEnumerator() => mlst.GetEnumerator();
    }

    public class Margins
    {
        public float Top { get; set; } = 1f;
        public float Bottom { get; set; } = 1f;
        public float Left { get; set; } = 1f;
        public float Right { get; set; } = 1f;
    }

    public class PageSettings
    {
        public Margins Margins { get; } = new Margins();
        public float PaperWidth { get; set; } = 8.5f;
        public float PaperHeight { get; set; } = 11f;
        public bool DefaultPaperSize { get; set; } = true;
        public PageOrientation Orientation { get; set; }

        /// <summary>The page as printed: landscape turns the paper.</summary>
        internal SizeF PageSize => Orientation == PageOrientation.Landscape
            ? new SizeF(Math.Max(PaperWidth, PaperHeight), Math.Min(PaperWidth, PaperHeight))
            : new SizeF(PaperWidth, PaperHeight);
    }

    public class ControlCollection : IEnumerable
    {
        private readonly List<ARControl> mlst = new List<ARControl>();
        public void Add(ARControl control) => mlst.Add(control);
        public void AddRange(ARControl[] controls) => mlst.AddRange(controls);
        public int Count => mlst.Count;
        public ARControl this[int index] => mlst[index];
        public IEnumerator GetEnumerator() => mlst.GetEnumerator();
        internal List<ARControl> Items => mlst;
    }

    /// <summary>A band of the report. Format is raised before it is laid out (controls already
    /// bound), BeforePrint once the page it sits on has been laid out.</summary>
    public abstract class Section
    {
        public event EventHandler Format;
        public event EventHandler BeforePrint;

        public ControlCollection Controls { get; } = new ControlCollection();
        public float Height { get; set; }
        public string Name { get; set; }
        public bool Visible { get; set; } = true;
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; }
        public bool KeepTogether { get; set; }
        public Color BackColor { get; set; } = Color.Transparent;
        public NewPage NewPage { get; set; }

        internal void RaiseFormat() => Format?.Invoke(this, EventArgs.Empty);
        internal void RaiseBeforePrint() => BeforePrint?.Invoke(this, EventArgs.Empty);
    }

    public class ReportHeader : Section { }
    public class ReportFooter : Section
    {
        public bool PrintAtBottom { get; set; }
    }
    public class PageHeader : Section { }
    public class PageFooter : Section { }
    public class GroupHeader : Section
    {
        public string DataField { get; set; } = string.Empty;
        public RepeatStyle RepeatStyle { get; set; }
        public GroupKeepTogether GroupKeepTogether { get; set; }
    }
    public class GroupFooter : Section { }
    public class Detail : Section
    {
        public int ColumnCount { get; set; } = 1;
        public ColumnDirection ColumnDirection { get; set; }
        public float ColumnSpacing { get; set; }
    }

    public class SectionCollection : IEnumerable
    {
        private readonly List<Section> mlst = new List<Section>();
        public void Add(Section section) => mlst.Add(section);
        public int Count => mlst.Count;
        public Section this[int index] => mlst[index];
        public IEnumerator GetEnumerator() => mlst.GetEnumerator();
        internal List<Section> Items => mlst;
    }
}
