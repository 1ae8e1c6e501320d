''' <summary>
''' Unit tests pinning down the age, event and validation rules of CPerson, CCustomer and CEmployee,
''' using one fresh object per test. Each rejected input is checked by its exact message and by the
''' value the object keeps afterwards.
''' </summary>
Public Class ClassRulesTests

    'A DOB on January 1 the given number of years ago, so Age is that number.
    Private Function YearsAgo(ByVal intYears As Integer) As Date
        ' January 1 of the target year has always passed, so in any month the result is exactly
        ' intYears full years back.
        Return New Date(Today.Year - intYears, 1, 1)
    End Function

    <Fact>
    Public Sub PersonAgeIsZeroUntilDOBIsSetAndIsGoodUpToThirty()
        Dim objPerson As New CPerson()
        Assert.Equal(0, objPerson.Age)
        objPerson.DOB = YearsAgo(30)
        Assert.Equal(30, objPerson.Age)
        Assert.True(objPerson.IsGood())
        ' Thirty is the last good age, so 31 makes IsGood false.
        objPerson.DOB = YearsAgo(31)
        Assert.False(objPerson.IsGood())
    End Sub

    <Fact>
    Public Sub PersonAgeChangeSkipsTheFirstDOBAndReportsNewAgeLessOld()
        Dim objPerson As New CPerson()
        Dim colChanges As New List(Of Integer)
        AddHandler objPerson.AgeChange, Sub(intAge) colChanges.Add(intAge)
        ' This first DOB raises nothing, and the repeated 45 at the end raises nothing either; 40
        ' to 50 gives 10 and 50 to 45 gives -5.
        objPerson.DOB = YearsAgo(40)
        objPerson.DOB = YearsAgo(50)
        objPerson.DOB = YearsAgo(45)
        objPerson.DOB = YearsAgo(45)
        Assert.Equal({10, -5}, colChanges)
    End Sub

    <Fact>
    Public Sub CustomerUnderEighteenKeepsThePreviousDOBAndThrows()
        Dim objCustomer As New CCustomer()
        objCustomer.DOB = YearsAgo(18)
        ' xUnit's Assert.Throws matches the exact type, so the rule has to throw a plain
        ' Exception.
        Dim objError = Assert.Throws(Of Exception)(Sub() objCustomer.DOB = YearsAgo(17))
        Assert.Equal("Minimum Age must be 18", objError.Message)
        Assert.Equal(YearsAgo(18), objCustomer.DOB)
    End Sub

    <Fact>
    Public Sub CustomerRecordsSalesForMonthsOneToTwelveAndIsGoodAboveOneThousand()
        Dim objCustomer As New CCustomer()
        objCustomer.RecordSales(1, 600)
        objCustomer.RecordSales(12, 400)
        ' Months 1 and 12 add up to exactly 1000, which is not yet good because only totals above
        ' 1000 pass.
        Assert.Equal(1000D, objCustomer.SalesYTD)
        Assert.False(objCustomer.IsGood())
        For Each intMonth As Integer In {0, 13}
            Dim objError = Assert.Throws(Of Exception)(Sub() objCustomer.RecordSales(intMonth, 1))
            Assert.Equal("Please enter a Month between 1 and 12", objError.Message)
        Next
        ' One cent more gives 1000.01, which is good.
        objCustomer.RecordSales(1, 0.01D)
        Assert.True(objCustomer.IsGood())
    End Sub

    <Fact>
    Public Sub EmployeeKeepsReviewsOneToTenAndIsGoodAboveFive()
        Dim objEmployee As New CEmployee()
        For Each intReview As Integer In {0, 11}
            Dim objError = Assert.Throws(Of Exception)(Sub() objEmployee.Review = intReview)
            Assert.Equal("Please enter a Review rating between 1 and 10", objError.Message)
            ' A rejected Review leaves the initial 0 in place.
            Assert.Equal(0, objEmployee.Review)
        Next
        objEmployee.Review = 5
        Assert.False(objEmployee.IsGood())
        objEmployee.Review = 6
        Assert.Throws(Of Exception)(Sub() objEmployee.Review = 11)
        Assert.Equal(6, objEmployee.Review)
        Assert.True(objEmployee.IsGood())
    End Sub

End Class
