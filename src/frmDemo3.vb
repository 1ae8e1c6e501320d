Public Class frmDemo3 

   ''' <summary>
   ''' WithEvents is required for HandleAgeChange to receive AgeChange, and only from this
   ''' instance.
   ''' </summary>
   Private WithEvents m_objPerson As CPerson = New CPerson()

   Public Sub New()
       MyBase.New()

       'This call is required by the Windows Form Designer.
       InitializeComponent()

   End Sub

#Region " Main "

   <System.STAThread()> _
   Public Shared Sub Main()
       System.Windows.Forms.Application.Run(New frmDemo3())
   End Sub

#End Region

#Region " Form-level Declarations "

   '----------------------------------------------------------
   ' OVERVIEW: Provides procedures to create Person
   '           and test for Age.
   '----------------------------------------------------------

#End Region
			
Private Sub btnAddCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCustomer.Click
    
       'Clear lstName Listbox
       lstName.Items.Clear()

       DemoAgeChange()

       'Instantiate objects and set values.
       Dim objCustomer As CCustomer
       Dim objEmployee As CEmployee
       Dim objPerson As CPerson
       
       'CPerson
       Create(objPerson)
       Display(objPerson)
       
       ' Customer 
       Create(objCustomer)
       Display(objCustomer)
       
       'Employee
       Create(objEmployee)
       Display(objEmployee)

       objPerson = Nothing
       objCustomer = Nothing
       objEmployee = Nothing

End Sub

   ''' <summary>
   ''' On the first click the Age starts at 0, so the 1944 date raises nothing and 1955 reports
   ''' -11 (-12 from April 4 to May 4); later clicks report the rise and then the drop.
   ''' </summary>
   Private Sub DemoAgeChange()

       'Demo the AgeChange Event by setting the DOB
       m_objPerson.DOB = #4/4/1944#
       m_objPerson.DOB = #5/5/1955#

   End Sub
   
   Private Sub Create(ByRef objPerson As CPerson)

       objPerson = New CPerson("San Francisco", "CA")
       With objPerson
           .Name = "john doe"
           ' This person's IsGood depends on the current date, since Age is computed from Now.
           .DOB = #1/1/1980#
       End With

   End Sub
   
   Private Sub Create(ByRef objCustomer As CCustomer)

       objCustomer = New CCustomer()
       Dim intI As Integer
       Dim f As FormatException
       Dim e As Exception

       With objCustomer

           .Contact = txtContact.Text()
           .Name = txtCustName.Text()
           'Trap the error in assigning a date to when input is not formated correctly.
           Try
               ' A FormatException is caught before the general handler, which also receives the
               ' minimum-age error; either way DOB stays unset and Age shows 0.
               .DOB = Convert.ToDateTime(txtDOB.Text())
           Catch f
               MessageBox.Show("invalid date format - ignored")
           Catch e
               MessageBox.Show(e.Message() & " - ignored")
               'Do not reload default Customer Name and Address properties
           End Try

           'Record Sales From January through December.
           For intI = 1 To 12
               ' Adds 1000 through 12000, giving 78000 year to date, so IsGood is always true for
               ' the customer.
               .RecordSales(intI, intI * 1000)
           Next
           
       End With

   End Sub

   Private Sub Create(ByRef objEmployee As CEmployee)

       objEmployee = New CEmployee()
       Dim e As Exception

       With objEmployee
           .Name = txtEmpName.Text()

           'Trap input data error by the user for a non-whole number.
           Try
               ' Convert.ToInt32 throws on non-integer or overflowing text, and Review on a value
               ' outside 1 to 10, which then stays 0.
               .Review = Convert.ToInt32(txtReview.Text())
           Catch e
               MessageBox.Show(e.Message())
           End Try

       End With

   End Sub

   Private Sub HandleAgeChange(ByVal intAge As Integer) Handles m_objPerson.AgeChange
       MessageBox.Show("Your age has changed by " + intAge.ToString() + " years")
   End Sub

   Private Sub Display(ByVal objPerson As CPerson)

       With objPerson

           lstName.Items.Add("The person is " & .Name)
           lstName.Items.Add("Lives in " & .City & ", " & .State)
           lstName.Items.Add("Is good? " & .IsGood.ToString)
           lstName.Items.Add("")

       End With

   End Sub
   
   Private Sub Display(ByVal objCustomer As CCustomer)
	
	With objCustomer


           lstName.Items.Add("")
           lstName.Items.Add("Customer data: ")
           lstName.Items.Add("Name " & .Name)
           lstName.Items.Add("Contact " & .Contact)
           lstName.Items.Add("Lives in " & .City & ", " & .State)
           lstName.Items.Add("Age " & .Age.ToString)
           lstName.Items.Add("Sales " & .SalesYTD.ToString("c"))
           lstName.Items.Add("Is good? " & .IsGood.ToString)
           lstName.Items.Add("")

	End With
	
   End Sub
   
   Private Sub Display(ByVal objEmployee As CEmployee)

       With objEmployee


           lstName.Items.Add("")
           lstName.Items.Add("Employee data: ")
           lstName.Items.Add("Name " & .Name)
           lstName.Items.Add("Lives in " & .City & ", " & .State)
           lstName.Items.Add("Review " & .Review.ToString)
           lstName.Items.Add("Is good? " & .IsGood.ToString)
           lstName.Items.Add("")

       End With

   End Sub
   
End Class
