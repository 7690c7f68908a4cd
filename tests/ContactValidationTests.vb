Imports PhoneBook

Public Class ContactValidationTests
    <Fact>
    Public Sub AddRefusesAnEmptyFirstName()
        Using form As New FrmAddContact
            form.Show()
            form.txtRowID.Text = "1"
            form.txtFirstName.Text = "   "
            form.txtLastName.Text = "Rezaei"
            form.txtMobileNumber.Text = "09121234567"

            Dim messages = Answering(DialogResult.OK, AddressOf form.btnSave.PerformClick)

            Assert.Equal({"نام را وارد کنید"}, messages)
            Assert.Same(form.txtFirstName, form.ActiveControl)
        End Using
    End Sub
End Class
