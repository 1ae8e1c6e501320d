Partial Class frmDemo3
   Inherits System.Windows.Forms.Form

   'Form overrides dispose to clean up the component list.
   Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
       If disposing Then
           If Not (components Is Nothing) Then
               components.Dispose()
           End If
       End If
       MyBase.Dispose(disposing)
   End Sub

   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer

   'NOTE: The following procedure is required by the Windows Form Designer
   'It can be modified using the Windows Form Designer.  
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
       Me.txtContact = New System.Windows.Forms.TextBox()
       Me.Label1 = New System.Windows.Forms.Label()
       Me.lstName = New System.Windows.Forms.ListBox()
       Me.btnAddCustomer = New System.Windows.Forms.Button()
       Me.Label2 = New System.Windows.Forms.Label()
       Me.txtDOB = New System.Windows.Forms.TextBox()
       Me.txtCustName = New System.Windows.Forms.TextBox()
       Me.Label3 = New System.Windows.Forms.Label()
       Me.Label4 = New System.Windows.Forms.Label()
       Me.Label5 = New System.Windows.Forms.Label()
       Me.Label6 = New System.Windows.Forms.Label()
       Me.txtReview = New System.Windows.Forms.TextBox()
       Me.Label7 = New System.Windows.Forms.Label()
       Me.txtEmpName = New System.Windows.Forms.TextBox()
       Me.SuspendLayout()
       '
       'txtContact
       '
       Me.txtContact.Location = New System.Drawing.Point(128, 104)
       Me.txtContact.Name = "txtContact"
       Me.txtContact.Size = New System.Drawing.Size(120, 20)
       Me.txtContact.TabIndex = 1
       Me.txtContact.Text = ""
       '
       'Label1
       '
       Me.Label1.Location = New System.Drawing.Point(24, 104)
       Me.Label1.Name = "Label1"
       Me.Label1.Size = New System.Drawing.Size(80, 24)
       Me.Label1.TabIndex = 1
       Me.Label1.Text = "Contact"
       '
       'lstName
       '
       Me.lstName.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
       Me.lstName.ItemHeight = 14
       Me.lstName.Location = New System.Drawing.Point(40, 224)
       Me.lstName.Name = "lstName"
       Me.lstName.Size = New System.Drawing.Size(360, 158)
       Me.lstName.TabIndex = 6
       '
       'btnAddCustomer
       '
       Me.btnAddCustomer.FlatStyle = System.Windows.Forms.FlatStyle.System
       Me.btnAddCustomer.Location = New System.Drawing.Point(168, 184)
       Me.btnAddCustomer.Name = "btnAddCustomer"
       Me.btnAddCustomer.Size = New System.Drawing.Size(120, 24)
       Me.btnAddCustomer.TabIndex = 5
       Me.btnAddCustomer.Text = "Add "
       '
       'Label2
       '
       Me.Label2.Location = New System.Drawing.Point(24, 136)
       Me.Label2.Name = "Label2"
       Me.Label2.Size = New System.Drawing.Size(80, 24)
       Me.Label2.TabIndex = 5
       Me.Label2.Text = "Date Of Birth"
       '
       'txtDOB
       '
       Me.txtDOB.Location = New System.Drawing.Point(128, 136)
       Me.txtDOB.Name = "txtDOB"
       Me.txtDOB.Size = New System.Drawing.Size(120, 20)
       Me.txtDOB.TabIndex = 2
       Me.txtDOB.Text = ""
       '
       'txtCustName
       '
       Me.txtCustName.Location = New System.Drawing.Point(128, 72)
       Me.txtCustName.Name = "txtCustName"
       Me.txtCustName.Size = New System.Drawing.Size(120, 20)
       Me.txtCustName.TabIndex = 0
       Me.txtCustName.Text = ""
       '
       'Label3
       '
       Me.Label3.Location = New System.Drawing.Point(24, 72)
       Me.Label3.Name = "Label3"
       Me.Label3.Size = New System.Drawing.Size(80, 24)
       Me.Label3.TabIndex = 10
       Me.Label3.Text = "Name"
       '
       'Label4
       '
       Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
       Me.Label4.Location = New System.Drawing.Point(24, 32)
       Me.Label4.Name = "Label4"
       Me.Label4.Size = New System.Drawing.Size(80, 24)
       Me.Label4.TabIndex = 11
       Me.Label4.Text = "Customer"
       '
       'Label5
       '
       Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
       Me.Label5.Location = New System.Drawing.Point(272, 32)
       Me.Label5.Name = "Label5"
       Me.Label5.Size = New System.Drawing.Size(80, 24)
       Me.Label5.TabIndex = 14
       Me.Label5.Text = "Employee"
       '
       'Label6
       '
       Me.Label6.Location = New System.Drawing.Point(272, 112)
       Me.Label6.Name = "Label6"
       Me.Label6.Size = New System.Drawing.Size(80, 24)
       Me.Label6.TabIndex = 13
       Me.Label6.Text = "Review"
       '
       'txtReview
       '
       Me.txtReview.Location = New System.Drawing.Point(376, 112)
       Me.txtReview.Name = "txtReview"
       Me.txtReview.Size = New System.Drawing.Size(32, 20)
       Me.txtReview.TabIndex = 4
       Me.txtReview.Text = ""
       '
       'Label7
       '
       Me.Label7.Location = New System.Drawing.Point(272, 72)
       Me.Label7.Name = "Label7"
       Me.Label7.Size = New System.Drawing.Size(80, 24)
       Me.Label7.TabIndex = 16
       Me.Label7.Text = "Name"
       '
       'txtEmpName
       '
       Me.txtEmpName.Location = New System.Drawing.Point(376, 72)
       Me.txtEmpName.MaxLength = 40
       Me.txtEmpName.Name = "txtEmpName"
       Me.txtEmpName.Size = New System.Drawing.Size(88, 20)
       Me.txtEmpName.TabIndex = 3
       Me.txtEmpName.Text = ""
       '
       'frmDemo3
       '
       Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
       Me.BackColor = System.Drawing.Color.White
       Me.ClientSize = New System.Drawing.Size(504, 430)
       Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label7, Me.txtEmpName, Me.Label5, Me.Label6, Me.txtReview, Me.Label4, Me.Label3, Me.txtCustName, Me.Label2, Me.txtDOB, Me.btnAddCustomer, Me.lstName, Me.Label1, Me.txtContact})
       Me.Name = "frmDemo3"
       Me.Text = "Demo3"
       Me.ResumeLayout(False)

   End Sub

   Friend WithEvents txtContact As System.Windows.Forms.TextBox
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents lstName As System.Windows.Forms.ListBox
   Friend WithEvents btnAddCustomer As System.Windows.Forms.Button
   Friend WithEvents Label2 As System.Windows.Forms.Label
   Friend WithEvents txtDOB As System.Windows.Forms.TextBox
   Friend WithEvents Label3 As System.Windows.Forms.Label
   Friend WithEvents Label4 As System.Windows.Forms.Label
   Friend WithEvents txtEmpName As System.Windows.Forms.TextBox
   Friend WithEvents Label5 As System.Windows.Forms.Label
   Friend WithEvents Label6 As System.Windows.Forms.Label
   Friend WithEvents txtReview As System.Windows.Forms.TextBox
   Friend WithEvents txtCustName As System.Windows.Forms.TextBox
   Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
