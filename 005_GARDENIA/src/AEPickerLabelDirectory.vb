' Shows a directory path in a picker label whose select button opens a folder browser and whose
' optional clear button empties it. The chosen directory is kept as a DirectoryInfo. AEValue
' returns its full name, and it accepts a new value only when that path exists; any other value
' clears it. Each accepted change copies the path into the base Text, raises the modified events
' and refreshes the clear button. Selecting and clearing, whether from the buttons or from
' AEShowPicker and AEClear, both go through the AEValue setter and then raise the selected or
' removed event.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Diagnostics.CodeAnalysis
Imports System.IO

''' <summary>
''' <example>
''' <code>
''' Dim lblMyLabel As New AEPickerLabelFile
''' 
''' AddHandler lblMyLabel.AEItemSelected, AddressOf PickerItemSelected
''' AddHandler lblMyLabel.AEItemRemoved, AddressOf PickerItemRemoved
''' 
''' If lblMyLabel.AESetup(strFilter:="Text files (*.txt)|*.txt|All files (*.*)|*.*",
'''                       strTitle:="Select File",
'''                       blnClearButton:=False) Then
'''    
'''    lblMyLabel .AEValue = "\\MySharedDrive\MyFile.dat"
''' 
'''End If
''' 
''' Private Sub PickerItemSelected(ByVal sender As Object, ByVal e As EventArgs)
'''   
'''End Sub
''' 
''' Private Sub PickerItemRemoved(ByVal sender As Object, ByVal e As EventArgs)
'''   
'''End Sub
''' </code>
''' </example>
''' </summary>
<System.ComponentModel.ToolboxItem(True)> Public Class AEPickerLabelDirectory
    Inherits AEPickerLabel
    Implements IAEValueControlString

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Current directory, or Nothing when none is set; AEValue, AEUpdateText and Enable all take
    ''' their result from it.
    ''' </summary>
    Private mobjDirectoryInfo As DirectoryInfo = Nothing

    Public Function AESetup(Optional ByVal strDefaultDirectory As String = "", Optional ByVal blnClearButton As Boolean = False) As Boolean

        SetupControl(My.Resources.imgButtonFolder, blnClearButton)

        ' EllipsisPath shortens a long path in the middle, so its start and final folder stay
        ' visible.
        Properties.Appearance.TextOptions.Trimming = Trimming.EllipsisPath

        ' Goes through the AEValue setter, so a default that does not exist leaves the control
        ' empty, and an empty default with nothing stored changes nothing and raises no event.
        Me.AEValue = strDefaultDirectory

        ' Called again here because the setter skips Enable when it leaves early, for example for
        ' an empty default.
        Enable()

        Return True
    End Function


#Region " IAEValueStringControl "

    Public Property AEValue() As String Implements IAEValueControlString.AEValue

        Get
            If mobjDirectoryInfo Is Nothing Then
                Return String.Empty
            Else
                Return mobjDirectoryInfo.FullName
            End If
        End Get

        Set(ByVal value As String)
            ' Blank value with nothing stored: nothing changes and no event fires. A blank value
            ' with a directory stored falls through and clears it.
            If (mobjDirectoryInfo Is Nothing) And (value.Trim = String.Empty) Then
                Exit Property
            End If

            If Not mobjDirectoryInfo Is Nothing Then
                ' When PathCompare reports the stored path and the new value as equal, leave early
                ' so no modified event is raised.
                If utlCmn.PathCompare(mobjDirectoryInfo.FullName, value) Then Exit Property
            End If

            ' Only an existing directory is kept, and Text shows DirectoryInfo.FullName, so a
            ' relative path is shown in its absolute form.
            If Directory.Exists(value) Then
                mobjDirectoryInfo = New DirectoryInfo(value)
                MyBase.Text = mobjDirectoryInfo.FullName
            Else
                mobjDirectoryInfo = Nothing
                MyBase.Text = String.Empty
            End If
            AEOnModified(New AEEventArgs("AEPickerLabelDirectory modified."))
            Enable()

        End Set

    End Property
#End Region ' IAEValueStringControl

    ''' <summary>
    ''' Rewrites Text from the stored directory without raising any event.
    ''' </summary>
    Public Sub AEUpdateText()
        If mobjDirectoryInfo Is Nothing Then
            MyBase.Text = String.Empty
        Else
            MyBase.Text = mobjDirectoryInfo.FullName
        End If
    End Sub

    Public Overrides Sub AEShowPicker()
        SelectDirectory()
    End Sub

    Public Overrides Sub AEClear()
        ClearDirectory()
    End Sub

    Private Sub AEPickerLabelDirectory_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles Me.ButtonClick
        ' Any button other than select is treated as clear.
        If e.Button Is mbtnSelect Then
            SelectDirectory()
        Else
            ClearDirectory()
        End If
    End Sub

    Private Sub ClearDirectory()
        ' Clearing through the setter raises the modified events first, if a directory was set,
        ' and then the removed event.
        Me.AEValue = String.Empty
        AEOnRemoved(New AEEventArgs("AEPickerLabelDirectory item removed."))
    End Sub

    Private Sub SelectDirectory()
        Using aFileDialog As New FolderBrowserDialog
            If Me.AEValue <> String.Empty Then
                aFileDialog.SelectedPath = Me.AEValue
            End If
            ' Cancel leaves the value unchanged and raises no event.
            If aFileDialog.ShowDialog <> System.Windows.Forms.DialogResult.OK Then Return
            Me.AEValue = aFileDialog.SelectedPath
            ' Raised after every OK, even when the setter leaves early and raises no modified
            ' event.
            AEOnSelected(New AEEventArgs("AEPickerLabelDirectory item selected."))
        End Using
    End Sub

    Private Sub Enable()
        If Not mbtnClear Is Nothing Then
            ' The clear button is enabled only while a directory is set.
            mbtnClear.Enabled = (Me.AEValue <> String.Empty)
        End If
    End Sub
End Class
