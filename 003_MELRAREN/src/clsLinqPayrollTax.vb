''' <summary>
''' This class is business object / entity data transfer object.  
''' All the data members of this class will be mapping with physical
''' table field.  
''' </summary>
Friend Class clsLinqPayrollTax

#Region "Main declaration"
    ''' <summary>
    ''' Fields are Protected, so derived classes can set them directly without going through the
    ''' properties. Strings start as Nothing, decimals as 0 and the date as Date.MinValue until set.
    ''' </summary>
    Protected mstrEmployeeID As String
    Protected mstrEmployeeName As String
    ''' <summary>
    ''' PayChequeID and TransactionID have no entry in menmCols, so they are not filled through
    ''' these column indexes.
    ''' </summary>
    Protected mstrPayChequeID As String
    Protected mstrTransactionID As String
    Protected mstrChequeNumber As String
    Protected mdtmChequeDate As Date
    ''' <summary>
    ''' Each contribution keeps separate employee and employer amounts, and the "2" amounts are held
    ''' apart from the base ones.
    ''' </summary>
    Protected mdecGrossEarnings As Decimal
    Protected mdecEIEmployee As Decimal
    Protected mdecEIEmployer As Decimal
    Protected mdecPPIPEmployee As Decimal
    Protected mdecPPIPEmployer As Decimal
    Protected mdecCPPEmployee As Decimal
    Protected mdecCPP2Employee As Decimal
    Protected mdecCPPEmployer As Decimal
    Protected mdecCPP2Employer As Decimal
    Protected mdecQPPEmployee As Decimal
    Protected mdecQPP2Employee As Decimal
    Protected mdecQPPEmployer As Decimal
    Protected mdecQPP2Employer As Decimal
    ''' <summary>
    ''' Income tax is split into Quebec and non-Quebec amounts rather than kept as one total.
    ''' </summary>
    Protected mdecITXNonQuebec As Decimal
    Protected mdecITXQuebec As Decimal
    ''' <summary>
    ''' This enum will be used in order to get the name of a column and this
    ''' column will be used in reader function.
    ''' reader function will be accessed through index instead of column name
    ''' for example - mdrReader.GetValueString ( menmCols.EmployeeID )
    ''' </summary>
    Enum menmCols
        ''' <summary>
        ''' Member order fixes the ordinals: EmployeeID is 0, GrossEarnings 4 and ITXQuebec 18.
        ''' Inserting, removing or reordering a member shifts every later index, and the order must
        ''' match the columns of the query that reads them.
        ''' </summary>
        EmployeeID
        EmployeeName
        ChequeNumber
        ChequeDate
        GrossEarnings
        EIEmployee
        EIEmployer
        PPIPEmployee
        PPIPEmployer
        CPPEmployee
        CPP2Employee
        CPPEmployer
        CPP2Employer
        QPPEmployee
        QPP2Employee
        QPPEmployer
        QPP2Employer
        ITXNonQuebec
        ITXQuebec
    End Enum
#End Region

#Region "Property"

#Region "EmployeeID"
    ''' <summary>
    ''' property of EmployeeID
    ''' </summary>
    Public Property EmployeeID() As String
        Get
            Return mstrEmployeeID
        End Get
        Set(ByVal value As String)
            ' No validation, so any value, including Nothing, is stored as given.
            mstrEmployeeID = value
        End Set
    End Property
#End Region

#Region "EmployeeName"
    ''' <summary>
    ''' property of EmployeeName
    ''' </summary>
    Public Property EmployeeName() As String
        Get
            Return mstrEmployeeName
        End Get
        Set(ByVal value As String)
            mstrEmployeeName = value
        End Set
    End Property
#End Region

#Region "PayChequeID"
    ''' <summary>
    ''' property of PayChequeID
    ''' </summary>
    Public Property PayChequeID() As String
        Get
            Return mstrPayChequeID
        End Get
        Set(ByVal value As String)
            mstrPayChequeID = value
        End Set
    End Property
#End Region

#Region "TransactionID"
    ''' <summary>
    ''' property of TransactionID
    ''' </summary>
    Public Property TransactionID() As String
        Get
            Return mstrTransactionID
        End Get
        Set(ByVal value As String)
            mstrTransactionID = value
        End Set
    End Property
#End Region

#Region "ChequeNumber"
    ''' <summary>
    ''' property of ChequeNumber
    ''' </summary>
    Public Property ChequeNumber() As String
        Get
            Return mstrChequeNumber
        End Get
        Set(ByVal value As String)
            mstrChequeNumber = value
        End Set
    End Property
#End Region

#Region "ChequeDate"
    ''' <summary>
    ''' property of ChequeDate
    ''' </summary>
    Public Property ChequeDate() As Date
        Get
            Return mdtmChequeDate
        End Get
        Set(ByVal value As Date)
            mdtmChequeDate = value
        End Set
    End Property
#End Region

#Region "GrossEarnings"
    ''' <summary>
    ''' property of GrossEarnings
    ''' </summary>
    Public Property GrossEarnings() As Decimal
        Get
            Return mdecGrossEarnings
        End Get
        Set(ByVal value As Decimal)
            ' Negative amounts are accepted, and there is no range check on any of the decimal
            ' properties.
            mdecGrossEarnings = value
        End Set
    End Property
#End Region

#Region "EIEmployee"
    ''' <summary>
    ''' property of EIEmployee
    ''' </summary>
    Public Property EIEmployee() As Decimal
        Get
            Return mdecEIEmployee
        End Get
        Set(ByVal value As Decimal)
            mdecEIEmployee = value
        End Set
    End Property
#End Region

#Region "EIEmployer"
    ''' <summary>
    ''' property of EIEmployer
    ''' </summary>
    Public Property EIEmployer() As Decimal
        Get
            Return mdecEIEmployer
        End Get
        Set(ByVal value As Decimal)
            mdecEIEmployer = value
        End Set
    End Property
#End Region

#Region "PPIP Employee"
    ''' <summary>
    ''' property of PPIPEmployee
    ''' </summary>
    Public Property PPIPEmployee() As Decimal
        Get
            Return mdecPPIPEmployee
        End Get
        Set(ByVal value As Decimal)
            mdecPPIPEmployee = value
        End Set
    End Property
#End Region

#Region "PPIP Employer"
    ''' <summary>
    ''' property of PPIPEmployer
    ''' </summary>
    Public Property PPIPEmployer() As Decimal
        Get
            Return mdecPPIPEmployer
        End Get
        Set(ByVal value As Decimal)
            mdecPPIPEmployer = value
        End Set
    End Property
#End Region

#Region "CPPEmployee"
    ''' <summary>
    ''' property of CPPEmployee
    ''' </summary>
    Public Property CPPEmployee() As Decimal
        Get
            Return mdecCPPEmployee
        End Get
        Set(ByVal value As Decimal)
            mdecCPPEmployee = value
        End Set
    End Property
#End Region

#Region "CPPEmployer"
    ''' <summary>
    ''' property of CPPEmployer
    ''' </summary>
    Public Property CPPEmployer() As Decimal
        Get
            Return mdecCPPEmployer
        End Get
        Set(ByVal value As Decimal)
            mdecCPPEmployer = value
        End Set
    End Property
#End Region

#Region "QPPEmployee"
    ''' <summary>
    ''' property of QPPEmployee
    ''' </summary>
    Public Property QPPEmployee() As Decimal
        Get
            Return mdecQPPEmployee
        End Get
        Set(ByVal value As Decimal)
            mdecQPPEmployee = value
        End Set
    End Property
#End Region

#Region "QPPEmployer"
    ''' <summary>
    ''' property of QPPEmployer
    ''' </summary>
    Public Property QPPEmployer() As Decimal
        Get
            Return mdecQPPEmployer
        End Get
        Set(ByVal value As Decimal)
            mdecQPPEmployer = value
        End Set
    End Property
#End Region

#Region "CPP2Employee"
    ''' <summary>
    ''' property of CPP2Employee
    ''' </summary>
    Public Property CPP2Employee() As Decimal
        Get
            Return mdecCPP2Employee
        End Get
        Set(ByVal value As Decimal)
            mdecCPP2Employee = value
        End Set
    End Property
#End Region

#Region "CPP2Employer"
    ''' <summary>
    ''' property of CPP2Employer
    ''' </summary>
    Public Property CPP2Employer() As Decimal
        Get
            Return mdecCPP2Employer
        End Get
        Set(ByVal value As Decimal)
            mdecCPP2Employer = value
        End Set
    End Property
#End Region

#Region "QPP2Employee"
    ''' <summary>
    ''' property of QPP2Employee
    ''' </summary>
    Public Property QPP2Employee() As Decimal
        Get
            Return mdecQPP2Employee
        End Get
        Set(ByVal value As Decimal)
            mdecQPP2Employee = value
        End Set
    End Property
#End Region

#Region "QPP2Employer"
    ''' <summary>
    ''' property of QPP2Employer
    ''' </summary>
    Public Property QPP2Employer() As Decimal
        Get
            Return mdecQPP2Employer
        End Get
        Set(ByVal value As Decimal)
            mdecQPP2Employer = value
        End Set
    End Property
#End Region

#Region "ITXNonQuebec"
    ''' <summary>
    ''' property of ITXNonQuebec
    ''' </summary>
    Public Property ITXNonQuebec() As Decimal
        Get
            Return mdecITXNonQuebec
        End Get
        Set(ByVal value As Decimal)
            mdecITXNonQuebec = value
        End Set
    End Property
#End Region

#Region "ITXQuebec"
    ''' <summary>
    ''' property of ITXQuebec
    ''' </summary>
    Public Property ITXQuebec() As Decimal
        Get
            Return mdecITXQuebec
        End Get
        Set(ByVal value As Decimal)
            mdecITXQuebec = value
        End Set
    End Property
#End Region


#End Region

End Class
