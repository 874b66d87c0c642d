' Shows a target file name in a picker label whose select button opens a save-file dialog, so the
' file need not exist yet. Unlike the file and directory pickers, it stores the path string as
' given, without checking or normalising it, and AEValue returns it unchanged. The setter copies
' the string into the base Text, raises the modified events and refreshes the clear button.
' Selecting and clearing both go through that setter before raising the selected or removed event.
' AESetup stores the filter, title and starting folder the dialog uses, and AESetFilter can
' replace the filter later.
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
<System.ComponentModel.ToolboxItem(True)> Public Class AEPickerLabelSaveAs
    Inherits AEPickerLabel
    Implements IAEValueControlString

#Region " Constructor "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region ' Constructor

#Region " Private Data "
    ''' <summary>
    ''' Current target path, or empty when none is set.
    ''' </summary>
    Private mstrFileName As String = String.Empty
    Private mstrFilter As String = String.Empty
    Private mstrTitle As String = String.Empty
    ''' <summary>
    ''' Stored exactly as passed, so a directory that does not exist is kept. It is Nothing until
    ''' AESetup runs, and VB compares Nothing equal to an empty string.
    ''' </summary>
    Private mstrDefaultDirectory As String
#End Region ' Private Data

#Region " IAEValueStringControl "
    <SuppressMessage("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes")> _
    Public Property AEValue() As String Implements IAEValueControlString.AEValue
        Get
            Return mstrFileName
        End Get

        Set(ByVal value As String)
            ' Blank value with nothing stored: no change and no events. A blank value with a name
            ' stored falls through and clears it.
            If (mstrFileName = String.Empty) And (value.Trim = String.Empty) Then
                Exit Property
            End If

            ' When PathCompare reports the stored name and the new value as equal, leave early
            ' without events.
            If utlCmn.PathCompare(mstrFileName, value) Then Exit Property

            ' No existence check is made: any string is stored and shown as it is.
            mstrFileName = value
            MyBase.Text = value
            AEOnModified(New AEEventArgs("AEPickerLabelSaveAs modified."))
            Enable()
        End Set
    End Property
#End Region ' IAEValueStringControl

#Region " Public interface "
    Public Function AESetup(ByVal strFilter As String, Optional ByVal strTitle As String = "", Optional ByVal strDefaultDirectory As String = "", Optional ByVal blnClearButton As Boolean = False) As Boolean

        SetupControl(My.Resources.imgButtonFolder, blnClearButton)

        mstrFilter = strFilter
        mstrTitle = strTitle
        mstrDefaultDirectory = strDefaultDirectory
        Properties.Appearance.TextOptions.Trimming = Trimming.EllipsisPath

        Enable()

        Return True
    End Function

    ''' <summary>
    ''' Takes effect the next time the dialog opens; the current value is not checked again.
    ''' </summary>
    Public Sub AESetFilter(strFilter As String)
        mstrFilter = strFilter
    End Sub

    Public Overrides Sub AEShowPicker()
        SelectFileName()
    End Sub

    Public Overrides Sub AEClear()
        ClearFileName()
    End Sub

#End Region ' Public interface

#Region " Implementation "
    Private Sub AEPickerLabelSaveAs_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles Me.ButtonClick
        If e.Button Is mbtnSelect Then
            SelectFileName()
        Else
            ClearFileName()
        End If
    End Sub

    Private Sub ClearFileName()
        AEValue = String.Empty
        AEOnRemoved(New AEEventArgs("AEPickerLabelSaveAs item removed."))
    End Sub

    Private Sub SelectFileName()
        Using objFileDialog As New SaveFileDialog

            With objFileDialog
                ' Lets the dialog add an extension when the user types a name without one.
                .AddExtension = True
                ' A name for a file that does not exist yet is accepted.
                .CheckFileExists = False
                ' Preloads the current name, so the dialog opens showing it.
                .FileName = mstrFileName
                .Filter = mstrFilter
                ' FilterIndex counts from 1, so the second filter entry is preselected, for
                ' example All files (*.*) for Text files (*.txt)|*.txt|All files (*.*)|*.*.
                .FilterIndex = 2
                ' The default directory comes first. Otherwise the folder of the current name is
                ' used, for example C:\out for C:\out\report.txt. With neither, the dialog chooses
                ' its own starting folder.
                If mstrDefaultDirectory <> String.Empty Then
                    .InitialDirectory = mstrDefaultDirectory
                ElseIf mstrFileName <> String.Empty Then
                    .InitialDirectory = Path.GetDirectoryName(mstrFileName)
                End If
                ' Puts the process's current directory back after the dialog closes.
                .RestoreDirectory = True
                .Title = mstrTitle
            End With

            If objFileDialog.ShowDialog <> System.Windows.Forms.DialogResult.OK Then Return
            AEValue = objFileDialog.FileName
            ' Raised after every OK, even when the chosen name matches the stored one.
            AEOnSelected(New AEEventArgs("AEPickerLabelSaveAs item selected."))
        End Using

    End Sub

    Private Sub Enable()
        If Not mbtnClear Is Nothing Then
            mbtnClear.Enabled = (Me.AEValue <> String.Empty)
        End If
    End Sub
#End Region ' Implementation

End Class
