Public Class CEmployee
    Inherits CPerson
	
	'Private constant variables to hold property vakues
	Private m_intReview As Integer

    Private Const mc_intReviewMin As Integer = 1
    Private Const mc_intReviewMax As Integer = 10
    Private m_strInvalidReview As String = "Please enter a Review rating between " & mc_intReviewMin.ToString() & " and " & mc_intReviewMax.ToString()
	
    'Review property for Employee
    Public Property Review() As Integer
        Get
            Review = m_intReview
        End Get
        Set(ByVal intReview As Integer)
            ' Out-of-range values throw, leaving the previous Review, which is 0 on a new employee.
            If intReview >= mc_intReviewMin And intReview <= mc_intReviewMax Then m_intReview = intReview Else Throw New System.Exception(m_strInvalidReview)
        End Set
    End Property
 
	''' <summary>
	''' Only 6 through 10 count as good; the unset 0 does not.
	''' </summary>
	Public Overrides Function IsGood() As Boolean

        'Evaluates to true if Review > 5
        If (m_intReview > 5) Then Return True Else Return False
		
	End Function

End Class
