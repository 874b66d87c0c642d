' Holds a minimum and a maximum constant for RL1 numbers.
Option Strict On
Option Explicit On

Namespace AEDB
Friend Class mgrGXRL1

	Friend Const cnsRL1NumberMin As Integer = 93746
	Friend Const cnsRL1NumberMax As Integer = 94245

End Class
End Namespace
