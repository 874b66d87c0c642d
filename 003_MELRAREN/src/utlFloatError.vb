' Wraps the C runtime _controlfp call that sets the floating-point control word, with one class
' for each runtime library. Each FixMathError makes one call and ignores the exception it catches
' when the library or entry point cannot be found.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices

Friend Class utlFloatError1
  <DllImport("msvcr71.dll", EntryPoint:="_controlfp", CallingConvention:=CallingConvention.Cdecl)>
  Public Shared Function _controlfp(ByVal i As Integer, ByVal iMask As Integer) As Integer
  End Function
  Public Shared Function FixMathError() As Integer
    Try
      _controlfp(&H9001F, &HFFFFF)
    Catch ex As System.DllNotFoundException
    End Try
  End Function
End Class

Friend Class utlFloatError2
  <DllImport("msvcrt.dll", EntryPoint:="_controlfp", CallingConvention:=CallingConvention.Cdecl)>
  Public Shared Function _controlfp(ByVal i As Integer, ByVal iMask As Integer) As Integer
  End Function
  Public Shared Function FixMathError() As Integer
    Try
      ' TypeLoadException also covers DllNotFoundException and EntryPointNotFoundException,
      ' because both derive from it.
      _controlfp(&H8001F, &H8001F)
    Catch ex As System.TypeLoadException ' no msvcrt.dll, or (Mono's libc for it) no _controlfp
    End Try
  End Function
End Class
