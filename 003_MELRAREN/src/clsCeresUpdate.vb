' Holds the outcome of an update check (the action to take, a download address and the latest
' version as text) and derives a dashed version string, its integer value and a tip name from that
' version text.
Option Strict Off
Option Explicit On

Imports System.Type

Friend Class clsCeresUpdate
	
	Private Const mstrTipPrefix As String = "UpdateMsg"

	Public Enum menmCeresUpdateAction
		NoAction = 0
		OfferUpdate = 1
		InformNewVersion = 2
	End Enum

	Private _Action As menmCeresUpdateAction
	Public Property Action() As menmCeresUpdateAction
		Get
			Action = _Action
		End Get

		Set(ByVal value As menmCeresUpdateAction)
			_Action = value
		End Set
	End Property

	Private _FreeUpdateDownloadURI As String = String.Empty
	Public Property FreeUpdateDownloadURI() As String
		Get
			Return _FreeUpdateDownloadURI
		End Get
		Set(ByVal value As String)
			_FreeUpdateDownloadURI = value
		End Set
	End Property

	Private _LatestUpdateVersion As String = String.Empty
	Public Property LatestUpdateVersion() As String
		Get
			Return _LatestUpdateVersion
		End Get
		Set(ByVal value As String)
			_LatestUpdateVersion = value
		End Set
	End Property


	'Constructor
	Sub New(ByVal intAction As menmCeresUpdateAction)

		' Only the action is set here; the address and version stay empty until assigned.
		Action = intAction

	End Sub


    Public ReadOnly Property DownloadVersionString() As String
        Get
            ' Digit placeholders fill from the right, so 202401 gives "2024-01".
            Return Format(DownloadVersionInteger, "####-##")
        End Get
    End Property

	Public ReadOnly Property DownloadVersionInteger() As Integer
		Get
            ' Throws if the version text is empty or not numeric, which is its initial state.
            Return CInt(LatestUpdateVersion)
        End Get
    End Property

    Public ReadOnly Property TipName() As String
        Get
            ' For example, version "202401" gives "UpdateMsg202401".
            Return mstrTipPrefix & LatestUpdateVersion
        End Get
    End Property

End Class
