Imports PhoneBook

''' <summary>
''' The contact jobs, through the program's forms, against the stand-in. Each test starts from the
''' same two contacts: one with a gender, one without.
''' </summary>
Public Class ContactTests
    Private Const Saved = "اطلاعات با موفقیت ذخیره شدند"

    Public Sub New()
        Query("DELETE FROM PhoneBook; " &
              "INSERT INTO PhoneBook VALUES (1, N'علی', N'رضایی', N'0211234567', N'09121234567', N'تهران', 1); " &
              "INSERT INTO PhoneBook VALUES (2, N'Sara', N'Karimi', N'', N'09351234567', NULL, NULL)")
    End Sub

    Private Shared Function GridLines(form As FrmManageContacts) As String()
        Return form.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(row) String.Join("|", row.Cells.Cast(Of DataGridViewCell)().Select(Function(cell) cell.Value))).ToArray()
    End Function

    <Fact>
    Public Sub StartListsEveryContactWithItsGenderName()
        Using form As New FrmManageContacts
            form.Show()

            Assert.Equal({"1|علی|رضایی|0211234567|09121234567|تهران|مرد", "2|Sara|Karimi||09351234567||"}, GridLines(form))
        End Using
    End Sub

    <Fact>
    Public Sub FindKeepsTheContactsWhoseLastNameContainsTheText()
        Using form As New FrmManageContacts
            form.Show()
            form.txtSearchLastName.Text = "arim"
            form.btnFind.PerformClick()

            Assert.Equal({"2|Sara|Karimi||09351234567||"}, GridLines(form))
        End Using
    End Sub

    <Fact>
    Public Sub AddSavesTheTrimmedContact()
        Using form As New FrmAddContact
            form.Show()
            form.txtRowID.Text = "3"
            form.txtFirstName.Text = " زهرا "
            form.txtLastName.Text = " Ahmadi "
            form.txtPhoneNumber.Text = "0317654321"
            form.txtMobileNumber.Text = " 09131112233 "
            form.txtAddress.Text = "اصفهان"
            form.rdoFemale.Checked = True

            Assert.Equal({Saved}, Answering(DialogResult.OK, AddressOf form.btnSave.PerformClick))
            Assert.Equal("3|زهرا|Ahmadi|0317654321|09131112233|اصفهان|2", Contacts().Last())
        End Using
    End Sub

    <Fact>
    Public Sub AddShowsTheDatabaseMessageForACodeThatExists()
        Dim before = Contacts()
        Using form As New FrmAddContact
            form.Show()
            form.txtRowID.Text = "2"
            form.txtFirstName.Text = "Reza"
            form.txtLastName.Text = "Ahmadi"
            form.txtMobileNumber.Text = "09131112233"

            Assert.Contains("UNIQUE constraint failed: PhoneBook.RowID", Answering(DialogResult.OK, AddressOf form.btnSave.PerformClick).Single())
            Assert.Equal(before, Contacts())
        End Using
    End Sub

    <Fact>
    Public Sub EditShowsTheContactAndSavesItsChangesEachTime()
        Using form As New FrmEditContact With {.RowID = 1}
            form.Show()
            Assert.Equal({"1", "علی", "رضایی", "0211234567", "09121234567", "تهران"},
                         {form.txtRowID.Text, form.txtFirstName.Text, form.txtLastName.Text, form.txtPhoneNumber.Text, form.txtMobileNumber.Text, form.txtAddress.Text})
            Assert.True(form.rdoMale.Checked)

            form.txtRowID.Text = "5"
            form.txtLastName.Text = "Rezaei"
            form.rdoFemale.Checked = True

            Assert.Equal({Saved}, Answering(DialogResult.OK, AddressOf form.btnSave.PerformClick))
            Assert.Equal({"2|Sara|Karimi||09351234567||", "5|علی|Rezaei|0211234567|09121234567|تهران|2"}, Contacts())

            form.txtFirstName.Text = "Ali"
            Assert.Equal({Saved}, Answering(DialogResult.OK, AddressOf form.btnSave.PerformClick))
            Assert.Equal({"2|Sara|Karimi||09351234567||", "5|Ali|Rezaei|0211234567|09121234567|تهران|2"}, Contacts())
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedContactOnlyWhenAnsweredYes()
        Using form As New FrmManageContacts
            form.Show()
            form.DataGridView1.CurrentCell = form.DataGridView1.Rows(0).Cells(0)

            Assert.Equal({"آیا از حذف رکورد انتخاب شده مطمئن هستید"}, Answering(DialogResult.No, AddressOf form.btnDelete.PerformClick))
            Assert.Equal(2, Contacts().Length)

            Answering(DialogResult.Yes, AddressOf form.btnDelete.PerformClick)
            Assert.Equal({"2|Sara|Karimi||09351234567||"}, Contacts())
            Assert.Equal({"2|Sara|Karimi||09351234567||"}, GridLines(form))
        End Using
    End Sub

    <Theory>
    <InlineData("", "Rezaei", "09121234567", "txtFirstName", "نام را وارد کنید")>
    <InlineData("Ali", " ", "09121234567", "txtLastName", "نام خانوادگی را وارد کنید")>
    <InlineData("Ali", "Rezaei", "", "txtMobileNumber", "شماره موبایل را وارد کنید")>
    <InlineData("Ali", "Rezaei", "0912123456", "txtMobileNumber", "شماره موبایل صحیح نمی باشد، تعداد ارقام شماره موبایل باید 11 رقم باشد")>
    <InlineData("Ali", "Rezaei", "09121a34567", "txtMobileNumber", "شماره موبایل صحیح نمی باشد، شماره موبایل الزاما باید از اعداد تشکیل شده باشد")>
    <InlineData("Ali", "Rezaei", "19121234567", "txtMobileNumber", "شماره موبایل صحیح نمی باشد، شماره موبایل الزاما باید با 09 شروع شود")>
    Public Sub SaveRefusesInvalidInputInAddAndEdit(firstName As String, lastName As String, mobileNumber As String, box As String, message As String)
        Dim before = Contacts()
        For Each form As Form In {New FrmAddContact, New FrmEditContact With {.RowID = 1}}
            Using form
                form.Show()
                form.Controls("txtRowID").Text = "7"
                form.Controls("txtFirstName").Text = firstName
                form.Controls("txtLastName").Text = lastName
                form.Controls("txtMobileNumber").Text = mobileNumber

                Assert.Equal({message}, Answering(DialogResult.OK, AddressOf CType(form.Controls("btnSave"), Button).PerformClick))
                Assert.Same(form.Controls(box), form.ActiveControl)
            End Using
        Next
        Assert.Equal(before, Contacts())
    End Sub
End Class
