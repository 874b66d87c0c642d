// Replacement of the DevExpress WinForms suite's grid/tree/chart/printing over System.Windows.Forms
// (not the vendor's code): DevExpress.Data - sorting, summary and unbound-column types shared by the views.
using System;

namespace DevExpress.Data
{
    public enum ColumnSortOrder { None, Ascending, Descending }
    public enum ColumnSortMode { Default, Value, DisplayText, Custom }
    public enum SummaryItemType { Sum, Min, Max, Count, Average, Custom, None }
    public enum CustomSummaryProcess { Start, Calculate, Finalize }
    public enum UnboundColumnType { Bound, Integer, Decimal, DateTime, String, Boolean, Object }

    /// <summary>Asks a handler for a custom summary value: Start, then Calculate for each row, then Finalize.</summary>
    public class CustomSummaryEventArgs : EventArgs
    {
        public CustomSummaryEventArgs(object item, CustomSummaryProcess process, bool isGroupSummary, int groupRowHandle, object totalValue)
        {
            Item = item; SummaryProcess = process; IsGroupSummary = isGroupSummary; GroupRowHandle = groupRowHandle; TotalValue = totalValue;
        }
        public object Item { get; }
        public CustomSummaryProcess SummaryProcess { get; }
        public bool IsGroupSummary { get; }
        public int GroupRowHandle { get; }
        public object TotalValue { get; set; }
    }
    public delegate void CustomSummaryEventHandler(object sender, CustomSummaryEventArgs e);

    /// <summary>The selected rows of a view changed.</summary>
    public class SelectionChangedEventArgs : EventArgs { }
    public delegate void SelectionChangedEventHandler(object sender, SelectionChangedEventArgs e);
}
