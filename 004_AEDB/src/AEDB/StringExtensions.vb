' Truncation helper that keeps at most intLength characters and returns Nothing or empty input
' unchanged.
Imports System.Runtime.CompilerServices

Namespace AEDB
Friend Module StringExtensions

	''' <summary>
	''' Truncates.
	''' </summary>
	''' <param name="str">String.</param>
	''' <param name="intLength">Length to truncate.</param>
	<Extension()> _
	Public Function Truncate(ByVal str As String, ByVal intLength As Integer) As String
		If String.IsNullOrEmpty(str) Then Return str

		' Example: "abcdef" with 3 gives "abc"; a string no longer than intLength comes back as
		' is.
		If str.Length > intLength Then
			Return str.Substring(0, intLength)

		Else
			Return str
		End If
	End Function

End Module

End Namespace
