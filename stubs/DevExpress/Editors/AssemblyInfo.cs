// Replacement of the DevExpress WinForms suite over System.Windows.Forms (not the vendor's code):
// part 2 (DevExpress.Grid: grid, tree list, charts, printing) uses the editors' internal bridges.
[assembly: System.Runtime.CompilerServices.InternalsVisibleTo("DevExpress.Grid")]
