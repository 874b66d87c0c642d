' Provides a form whose own behavior is limited to setup and closing: the caller runs
' InitializeForm, which applies the base setup and repositions btnClose, and clicking btnClose
' closes the form.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports "

#End Region

Friend Class frmChartZoom
    Inherits frmBaseDevX
    Implements IAEForm

#Region " Windows Form Designer generated code "

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region " Interface Implementation "

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        Me.AESetupBase(Me)
        ' Uses the form's width at the time of the call to place btnClose 29 pixels left of the
        ' right edge, keeping its current Y.
        Me.btnClose.Location = New System.Drawing.Point(Me.Width - 29, Me.btnClose.Location.Y)
        Return True

    End Function

#End Region

#Region " Private Events "

#Region " Form Events "

#End Region

#Region " Button Events "

    Private Sub btnClose_Click(sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#End Region

End Class
