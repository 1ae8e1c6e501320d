''' <summary>
''' UI tests that drive the real frmDemo3 window, which is shown anew for each test and disposed
''' after it through IDisposable. A test fills the text boxes, clicks Add and reads back lstName
''' along with the texts of the message boxes that click raised. Message boxes are modal, so
''' ClickAdd starts a timer whose handler records and closes them.
''' </summary>
Public Class FrmDemo3Tests
    Implements IDisposable

    'The real window, and the message boxes it showed during the last click
    Private m_objForm As Form = New frmDemo3()
    Private m_colMessages As New List(Of String)

    Public Sub New()
        ' Showing the form is what lets Visible report true for its controls, since a control on a
        ' hidden form reads as not visible.
        m_objForm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_objForm.Dispose()
    End Sub

    Private Sub Fill(ByVal strCustName As String, ByVal strContact As String, ByVal strDOB As String, ByVal strEmpName As String, ByVal strReview As String)
        m_objForm.Controls("txtCustName").Text = strCustName
        m_objForm.Controls("txtContact").Text = strContact
        m_objForm.Controls("txtDOB").Text = strDOB
        m_objForm.Controls("txtEmpName").Text = strEmpName
        m_objForm.Controls("txtReview").Text = strReview
    End Sub

    'Clicks Add, answering each message box it raises, and returns lstName's lines.
    Private Function ClickAdd() As List(Of String)
        ' The timer has to be running before PerformClick, because the click does not return until
        ' every box it opens is closed, and its ticks still fire inside the box's modal loop.
        Dim objTimer As New Timer()
        m_colMessages.Clear()
        objTimer.Interval = 50
        AddHandler objTimer.Tick, AddressOf AnswerMessageBox
        objTimer.Start()
        CType(m_objForm.Controls("btnAddCustomer"), Button).PerformClick()
        objTimer.Dispose()
        Return CType(m_objForm.Controls("lstName"), ListBox).Items.Cast(Of String)().ToList()
    End Function

    Private Sub AnswerMessageBox(ByVal sender As Object, ByVal e As EventArgs)
        For Each objBox As Form In Application.OpenForms
            'Mono's message box paints its text from this field
            Dim objText = objBox.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' Only a message box has this field, so the form under test is passed over; one box is
            ' closed per tick, and a box opened after it is caught by a later tick.
            If objText IsNot Nothing Then
                m_colMessages.Add(CStr(objText.GetValue(objBox)))
                objBox.Close()
                Exit For
            End If
        Next
    End Sub

    <Fact>
    Public Sub StartShowsTheWindowWithItsFields()
        Assert.Equal("Demo3", m_objForm.Text)
        For Each strName As String In {"txtCustName", "txtContact", "txtDOB", "txtEmpName", "txtReview", "btnAddCustomer", "lstName"}
            Assert.True(m_objForm.Controls(strName).Visible, strName)
        Next
    End Sub

    <Fact>
    Public Sub AddShowsTheAgeChangeEvent()
        'From April 4 to May 4 the 1944 birthday has passed this year and the 1955 one has not
        Dim intDrop As Integer = If(Today >= New Date(Today.Year, 4, 4) AndAlso Today < New Date(Today.Year, 5, 5), 12, 11)
        Fill("Ann Lee", "Bob", "1/1/1980", "Sam", "7")
        ClickAdd()
        Assert.Equal({"Your age has changed by -" & intDrop & " years"}, m_colMessages)
        ClickAdd()
        ' Messages are cleared per click, so this list holds only the second click's boxes: first
        ' a rise by intDrop, then the same drop again.
        Assert.Equal({"Your age has changed by " & intDrop & " years", "Your age has changed by -" & intDrop & " years"}, m_colMessages)
    End Sub

    <Fact>
    Public Sub AddListsTheSamplePerson()
        Fill("Ann Lee", "Bob", "1/1/1980", "Sam", "7")
        Dim colLines = ClickAdd()
        Assert.Equal({"The person is john doe", "Lives in San Francisco, CA", "Is good? False", ""}, colLines.Take(4))
    End Sub

    <Fact>
    Public Sub AddListsTheCustomerFromTheFields()
        Fill("Ann Lee", "Bob", "1/1/" & (Today.Year - 30).ToString(), "Sam", "7")
        Dim colLines = ClickAdd()
        ' A DOB of January 1 thirty years back makes the age exactly 30, and the sales text
        ' assumes a dollar currency format.
        Assert.Equal({"", "Customer data: ", "Name Ann Lee", "Contact Bob", "Lives in Portland, OR", "Age 30", "Sales $78,000.00", "Is good? True", ""}, colLines.Skip(4).Take(9))
    End Sub

    <Fact>
    Public Sub AddIgnoresAnUnreadableOrUnderageDateOfBirth()
        Fill("Ann Lee", "Bob", "not a date", "Sam", "7")
        Assert.Contains("Age 0", ClickAdd())
        Assert.Contains("invalid date format - ignored", m_colMessages)
        Fill("Ann Lee", "Bob", "1/1/" & (Today.Year - 10).ToString(), "Sam", "7")
        Assert.Contains("Age 0", ClickAdd())
        Assert.Contains("Minimum Age must be 18 - ignored", m_colMessages)
        'Turning 18 tomorrow is still under 18
        Fill("Ann Lee", "Bob", Today.AddYears(-18).AddDays(1).ToString("M/d/yyyy"), "Sam", "7")
        Assert.Contains("Age 0", ClickAdd())
        Assert.Contains("Minimum Age must be 18 - ignored", m_colMessages)
    End Sub

    <Fact>
    Public Sub AddListsTheEmployeeFromTheFields()
        Fill("Ann Lee", "Bob", "1/1/1980", "Sam", "7")
        Dim colLines = ClickAdd()
        ' Skip(13) without Take means the employee block must be the last seven entries, with
        ' nothing after it.
        Assert.Equal({"", "Employee data: ", "Name Sam", "Lives in Portland, OR", "Review 7", "Is good? True", ""}, colLines.Skip(13))
    End Sub

    <Fact>
    Public Sub AddShowsReviewZeroForAReviewThatIsNotWholeOrOutOfRange()
        Fill("Ann Lee", "Bob", "1/1/1980", "Sam", "seven")
        Assert.Contains("Review 0", ClickAdd())
        ' The expected text is taken from Convert.ToInt32 itself, so the test does not hard-code
        ' framework wording.
        Assert.Equal(Assert.Throws(Of FormatException)(Function() Convert.ToInt32("seven")).Message, m_colMessages.Last())
        Fill("Ann Lee", "Bob", "1/1/1980", "Sam", "11")
        Assert.Contains("Review 0", ClickAdd())
        Assert.Equal("Please enter a Review rating between 1 and 10", m_colMessages.Last())
    End Sub

End Class
