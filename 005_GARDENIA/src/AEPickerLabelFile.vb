' Shows a file path in a picker label whose select button opens an open-file dialog, with an
' optional clear button and a red error state. The file is kept as a FileInfo. AEValue accepts
' only a path to an existing file, copies its full name into the base Text, raises the modified
' events and refreshes the clear button. AESetup stores the filter, title and starting folder that
' SelectFile hands to the dialog, and records the back colour that AEInError restores. Selecting
' and clearing both go through the AEValue setter before raising the selected or removed event.
Imports System.Diagnostics.CodeAnalysis
Imports System.IO
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports System.ComponentModel
Imports System.ComponentModel.Design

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
<System.ComponentModel.ToolboxItem(True)>
Public Class AEPickerLabelFile
    Inherits AEPickerLabel
    Implements IAEValueControlString

#Region " Private data "
    ''' <summary>
    ''' Current file, or Nothing. AEGetFileName and AEGetDirectoryName read it directly.
    ''' </summary>
    Private mobjFileInfo As System.IO.FileInfo = Nothing
    Private mstrFilter As String = String.Empty
    Private mstrTitle As String = String.Empty
    ''' <summary>
    ''' Set only when AESetup is given an existing directory. Otherwise it stays Nothing, which VB
    ''' compares equal to an empty string, so SelectFile then sets no starting folder.
    ''' </summary>
    Private mstrDefaultDirectory As String
    Private mblnInError As Boolean = False
    ''' <summary>
    ''' Colour that AEInError restores when the error state ends.
    ''' </summary>
    Private mcolSavedBackColor As System.Drawing.Color
#End Region ' Private data

#Region " Constructor "
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub
#End Region ' Constructor

#Region " IAEValueStringControl "
    <SuppressMessage("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes")> _
    Public Property AEValue() As String Implements IAEValueControlString.AEValue

        Get
            If mobjFileInfo Is Nothing Then
                Return String.Empty
            Else
                Return mobjFileInfo.FullName
            End If
        End Get

        Set(ByVal value As String)
            ' Blank value with nothing stored: nothing changes and no event fires. A blank value
            ' with a file stored falls through and clears it.
            If (mobjFileInfo Is Nothing) And (value.Trim = String.Empty) Then
                Exit Property
            End If

            If Not mobjFileInfo Is Nothing Then
                ' When PathCompare reports the stored path and the new value as equal, leave early
                ' without events.
                If utlCmn.PathCompare(mobjFileInfo.FullName, value) Then Exit Property
            End If

            ' File.Exists is false for a missing file and for a directory path, so either of these
            ' clears the stored file.
            If IO.File.Exists(value) Then
                mobjFileInfo = New IO.FileInfo(value)
                MyBase.Text = mobjFileInfo.FullName
            Else
                mobjFileInfo = Nothing
                MyBase.Text = String.Empty
            End If
            AEOnModified(New AEEventArgs("AEPickerLabelFile modified."))
            Enable()

        End Set

    End Property
#End Region ' IAEValueStringControl

#Region " Public interface "
    Public Function AESetup(ByVal strFilter As String, ByVal strTitle As String, Optional ByVal strDefaultDirectory As String = "", Optional ByVal blnClearButton As Boolean = False) As Boolean

        SetupControl(My.Resources.imgButtonFolder, blnClearButton)

        mstrFilter = strFilter
        mstrTitle = strTitle
        ' A directory that does not exist is ignored, which leaves the earlier setting in place.
        If Directory.Exists(strDefaultDirectory) Then
            mstrDefaultDirectory = strDefaultDirectory
        End If

        Properties.Appearance.TextOptions.Trimming = Trimming.EllipsisPath

        ' SaveOriginalBackcolor
        mcolSavedBackColor = Me.BackColor

        ' Sets the clear button state for the current value, since setup itself assigns no value.
        Enable()

        Return True
    End Function

    Public Property AEInError() As Boolean
        Get
            Return mblnInError
        End Get
        Set(ByVal value As Boolean)
            ' Saves the colour only on the switch into the error state; otherwise a second True
            ' would save LightCoral. Example: with a White back colour, True saves White and shows
            ' LightCoral, a second True keeps White saved, and False restores White.
            If value And Not mblnInError Then
                mcolSavedBackColor = Me.BackColor
            End If
            mblnInError = value
            If mblnInError Then
                Me.BackColor = Color.LightCoral
            Else
                Me.BackColor = mcolSavedBackColor
            End If
        End Set
    End Property

    ''' <summary>
    ''' Rewrites Text from the stored file without raising any event.
    ''' </summary>
    Public Sub AEUpdateText()
        If mobjFileInfo Is Nothing Then
            MyBase.Text = String.Empty
        Else
            MyBase.Text = mobjFileInfo.FullName
        End If
    End Sub

    ''' <summary>
    ''' Needs a file to be set. Returns the name with its extension from the stored FileInfo, for
    ''' example report.txt for C:\data\report.txt.
    ''' </summary>
    Public Function AEGetFileName() As String
        Return mobjFileInfo.Name
    End Function

    ''' <summary>
    ''' Needs a file to be set. Returns the containing folder, for example C:\data for
    ''' C:\data\report.txt.
    ''' </summary>
    Public Function AEGetDirectoryName() As String
        Return mobjFileInfo.DirectoryName
    End Function

    Public Overrides Sub AEShowPicker()
        SelectFile()
    End Sub

    Public Overrides Sub AEClear()
        ClearFile()
    End Sub

#End Region ' Public interface

#Region " Implementation "
    Private Sub AEPickerLabelFile_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles Me.ButtonClick
        ' Any button other than select is treated as clear.
        If e.Button Is mbtnSelect Then
            SelectFile()
        Else
            ClearFile()
        End If
    End Sub

    Private Sub ClearFile()
        AEValue = String.Empty
        AEOnRemoved(New AEEventArgs("AEPickerLabelFile item removed."))
    End Sub

    Private Sub SelectFile()
        Using openFileDialog As New OpenFileDialog
            ' Starts in the default directory only when AESetup accepted one.
            If mstrDefaultDirectory <> String.Empty Then
                openFileDialog.InitialDirectory = mstrDefaultDirectory
            End If
            openFileDialog.Filter = mstrFilter
            openFileDialog.Title = mstrTitle
            ' Cancel leaves the value unchanged and raises no event.
            If openFileDialog.ShowDialog <> System.Windows.Forms.DialogResult.OK Then Return
            AEValue = openFileDialog.FileName
            ' Raised after every OK, whether or not the setter saw a change.
            AEOnSelected(New AEEventArgs("AEPickerLabelFile item selected."))
        End Using
    End Sub

    Private Sub Enable()
        If Not mbtnClear Is Nothing Then
            ' The clear button is enabled only while a file is set.
            mbtnClear.Enabled = (Me.AEValue <> String.Empty)
        End If
    End Sub
#End Region ' Implementation

End Class
