Imports System.ComponentModel
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Imports System.Data.SqlClient
Partial Friend Class frmPayrollWizard
    Inherits MELRAREN.frmBase
    Implements IAEForm

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Starts True, so the form counts as loading from construction until some code sets it to
    ''' False.
    ''' </summary>
    Private mblnLoading As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer added no container-managed parts, and it is only
        ' released on an explicit Dispose, not from the finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs on every path, including finalization, so the base form's own
        ' cleanup always happens.
        MyBase.Dispose(disposing)
    End Sub
End Class
