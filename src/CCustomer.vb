Public Class CCustomer
	Inherits CPerson 
	
	'Class for Name holders
	
	
	'private variables to hold property vakues
	Private m_strContact As String
	Private m_decSalesYTD As Decimal

    Private Const mc_intMonthStart As Integer = 1
    Private Const mc_intMonthEnd As Integer = 12
    Private m_strInvalidMonth As String = "Please enter a Month between " & mc_intMonthStart.ToString() & " and " & mc_intMonthEnd.ToString()
	
	Private Const mc_intAgeMin As Integer = 18
	Private m_strAgeError As String = "Minimum Age must be " & mc_intAgeMin.ToString()
	
	Public Property Contact() As String
	    Get
	        Contact = m_strContact
	    End Get
	    Set
	        m_strContact = value
	    End Set
	End Property
	
	Public ReadOnly Property SalesYTD() As Decimal
	    Get
	        SalesYTD = m_decSalesYTD
	    End Get
	End Property
	
	Public Overrides Property DOB() As Date
	    Get
	        DOB = MyBase.DOB
	    End Get
	    Set
	        'Trap condition where Customer is not old enough.
	        Dim dteRestore As Date = MyBase.DOB
	        MyBase.DOB = value
	        ' The restore passes through the base setter again, so AgeChange may fire twice.
	        If (Age < mc_intAgeMin) Then
	            MyBase.DOB = dteRestore
	            Throw New System.Exception(m_strAgeError)
	        End If
	    End Set
	End Property

	Public Sub RecordSales(ByVal intMonth As Integer, ByVal decSales As Decimal)
	    ' Only the range is checked and months are not stored, so a repeated month adds to the
	    ' total again.
	    If intMonth >= mc_intMonthStart AndAlso intMonth <= mc_intMonthEnd Then
	        m_decSalesYTD += decSales
	    Else
	        Throw New System.Exception(m_strInvalidMonth)
	    End If
    End Sub

    ''' <summary>
    ''' The comparison is strictly greater, so exactly 1000 is not good.
    ''' </summary>
    Public Overrides Function IsGood() As Boolean

        'Evaluates to true if Sales exceed $1000.00YTD
        If (m_decSalesYTD > 1000) Then Return True Else Return False

    End Function
    
    Public Sub New()
        m_strContact = "None"
    End Sub
	
End Class
