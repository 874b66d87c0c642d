' Derives new Font objects from an existing one. Some functions replace its whole style with a
' fixed combination, and others shift its size while keeping its family and style. Each call
' builds a fresh Font and leaves the source unchanged. The caller owns the result and must dispose
' it.
Imports System.Runtime.CompilerServices

''' <summary>
''' Extension methods for the System.Drawing.Font class
''' </summary>
Module FontExtensions
    <Extension()> _
    Public Function GetBold(ByVal fnt As Font) As Font
        ' The given style replaces the source's style instead of adding to it, so a bold-italic
        ' font passed here comes back bold only.
        Return New Font(fnt, FontStyle.Bold)
    End Function
    <Extension()> _
    Public Function GetRegular(ByVal fnt As Font) As Font
        Return New Font(fnt, FontStyle.Regular)
    End Function
    <Extension()> _
    Public Function GetItalic(ByVal fnt As Font) As Font
        Return New Font(fnt, FontStyle.Italic)
    End Function
    <Extension()> _
    Public Function GetUnderline(ByVal fnt As Font) As Font
        Return New Font(fnt, FontStyle.Underline)
    End Function
    <Extension()> _
    Public Function GetBoldItalic(ByVal fnt As Font) As Font
        Return New Font(fnt, FontStyle.Bold Or FontStyle.Italic)
    End Function
    <Extension()> _
    Public Function GetBoldUnderline(ByVal fnt As Font) As Font
        Return New Font(fnt, FontStyle.Bold Or FontStyle.Underline)
    End Function
    <Extension()> _
    Public Function GetLarger(ByVal fnt As Font, Optional ByVal intSizeIncrease As Integer = 1) As Font
        ' The constructor's default unit is points, so a 10-point font with the default step
        ' becomes an 11-point font.
        Return New Font(fnt.FontFamily, fnt.Size + intSizeIncrease, fnt.Style)
    End Function
    <Extension()> _
    Public Function GetSmaller(ByVal fnt As Font, Optional ByVal intSizeDecrease As Integer = 1) As Font
        ' If the decrease brings the size to zero or below, the Font constructor throws an
        ' ArgumentException; for example, a 1-point font with the default step.
        Return New Font(fnt.FontFamily, fnt.Size - intSizeDecrease, fnt.Style)
    End Function
End Module
