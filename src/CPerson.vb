''' <summary>
''' Holds a person's name, address and birth date, and works out age from that date. Age is 0 while
''' DOB still holds the default Date. The DOB setter compares the age before and after a change and
''' raises AgeChange only when an age was already known and has moved. IsGood is overridable and
''' returns true for ages 30 or under.
''' </summary>
Public Class CPerson

    'AgeChange Event
    Public Event AgeChange(ByVal intAge As Integer)

    'Private variables to hold property vakues
    Private m_strName As String
    Private m_strAddress As String
    Private m_strCity As String
    Private m_strState As String
    Private m_dteDOB As Date

    Public Property Name() As String

        Get
            Name = m_strName
        End Get
        Set(ByVal strName As String)
            m_strName = strName
        End Set

    End Property

    Public Property Address() As String
        Get
            Address = m_strAddress
        End Get
        Set(ByVal strAddress As String)
            m_strAddress = strAddress
        End Set
    End Property

    Public Property City() As String
        Get
            City = m_strCity
        End Get
        Set(ByVal strCity As String)
            m_strCity = strCity
        End Set
    End Property

    Public Property State() As String
        Get
            State = m_strState
        End Get
        Set(ByVal strState As String)
            m_strState = strState
        End Set
    End Property

    ReadOnly Property Age() As Integer
        Get
            ' The default Date means no birth date was set, so Age reports 0 instead of an age
            ' from year 1.
            If m_dteDOB.Equals(New Date) Then
                Return 0
            Else
                ' DateDiff counts year boundaries crossed, so take one off before this year's birthday.
                Dim intAge As Integer = Convert.ToInt32(DateDiff(DateInterval.Year, m_dteDOB, Now))
                ' Take DOB May 5 1955 and a current date of April 4 2000: DateDiff gives 45, but
                ' AddYears(45) is May 5 2000, which is later than now, so the age is 44.
                If m_dteDOB.AddYears(intAge) > Now Then intAge -= 1
                Return intAge
            End If
        End Get
    End Property

    Public Overridable Property DOB() As Date
        Get
            DOB = m_dteDOB
        End Get
        Set(ByVal dteValue As Date)
            ' The old age is read before the field changes. An old age of 0 (no DOB yet) raises
            ' nothing, so the first assignment is silent.
            Dim intPrevAge As Integer = Age()
            m_dteDOB = dteValue
            ' The argument is the new age minus the old one, so it is negative when the new date
            ' makes the person younger.
            If (intPrevAge <> 0) And (intPrevAge <> Age()) Then RaiseEvent AgeChange(Age() - intPrevAge)
        End Set
    End Property

    Public Sub New()
        State = "OR"
        City = "Portland"
    End Sub

    Public Sub New(ByVal strName As String, ByVal dteDOB As Date)
        Name = strName
        DOB = dteDOB
    End Sub

    Public Sub New(ByVal strCity As String, ByVal strState As String)
        State = strState
        City = strCity
    End Sub

    ''' <summary>
    ''' An age of 0 (DOB never set) also counts as good.
    ''' </summary>
    Public Overridable Function IsGood() As Boolean

        'Evaluates to false if age > 30
        If Age() > 30 Then Return False Else Return True

    End Function

End Class
