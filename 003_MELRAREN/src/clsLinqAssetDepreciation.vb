' Carries one row of depreciation figures: a schedule ID, a class number, a description and six
' Decimal amounts, one for each year slot from Year1 to Year6. Option Strict makes any conversion
' into these typed properties explicit at the call site. The enmCols enum names the column
' positions in the same order as the fields and properties.
Option Explicit On 
Option Strict On
Imports System

Imports GARDENIA
Public Class clsLinqAssetDepreciation

    ''' <summary>
    ''' No constructor or initializer sets these strings, so they stay Nothing until their setters
    ''' run.
    ''' </summary>
    Private mstrCCAScheduleID As String
    Private mstrClassNumber As String
    Private mstrDescription As String
    ''' <summary>
    ''' Decimal fields start at zero, so a year that was never assigned reads the same as a real
    ''' zero amount.
    ''' </summary>
    Private mdecYear1 As Decimal
    Private mdecYear2 As Decimal
    Private mdecYear3 As Decimal
    Private mdecYear4 As Decimal
    Private mdecYear5 As Decimal
    Private mdecYear6 As Decimal

    ''' <summary>
    ''' Members take values 0 through 8 in declaration order, so CCAScheduleID is 0, Year1 is 3 and
    ''' Year6 is 8. Inserting or reordering a member shifts every later value.
    ''' </summary>
    Enum enmCols
        CCAScheduleID
        ClassNumber
        Description
        Year1
        Year2
        Year3
        Year4
        Year5
        Year6
    End Enum

    Public Property CCAScheduleID() As String
        Get
            Return mstrCCAScheduleID
        End Get
        Set(ByVal value As String)
            mstrCCAScheduleID = value
        End Set
    End Property

    Public Property ClassNumber() As String
        Get
            Return mstrClassNumber
        End Get
        Set(ByVal value As String)
            mstrClassNumber = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal value As String)
            mstrDescription = value
        End Set
    End Property

    Public Property Year1() As Decimal
        Get
            Return mdecYear1
        End Get
        Set(ByVal value As Decimal)
            mdecYear1 = value
        End Set
    End Property

    Public Property Year2() As Decimal
        Get
            Return mdecYear2
        End Get
        Set(ByVal value As Decimal)
            mdecYear2 = value
        End Set
    End Property

    Public Property Year3() As Decimal
        Get
            Return mdecYear3
        End Get
        Set(ByVal value As Decimal)
            mdecYear3 = value
        End Set
    End Property

    Public Property Year4() As Decimal
        Get
            Return mdecYear4
        End Get
        Set(ByVal value As Decimal)
            mdecYear4 = value
        End Set
    End Property

    Public Property Year5() As Decimal
        Get
            Return mdecYear5
        End Get
        Set(ByVal value As Decimal)
            mdecYear5 = value
        End Set
    End Property

    Public Property Year6() As Decimal
        Get
            Return mdecYear6
        End Get
        Set(ByVal value As Decimal)
            mdecYear6 = value
        End Set
    End Property
End Class
