' Collects a contact's names, phone numbers, address and gender and inserts them as one row into
' the PhoneBook table of the configured SQL Server database. Saving runs validation first and
' tries the insert only when every check passes. A failed check or a database error is shown in a
' message box, and the form stays open for correction.
Imports System.Data.SqlClient

Namespace PhoneBook
Public Class FrmAddContact

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If ValidatingInputData() = False Then
            Exit Sub
        End If

        If InsertRecord() = True Then
            MsgBox("اطلاعات با موفقیت ذخیره شدند")
        End If


    End Sub

    ''' <summary>
    ''' Trims the three required boxes in place, so the insert stores the trimmed text. Checks run
    ''' in order and stop at the first failure, focusing that box. For example, "0912345678" fails
    ''' the length check, and "19123456789" passes length and digits but fails the prefix.
    ''' </summary>
    Private Function ValidatingInputData() As Boolean

        txtFirstName.Text = txtFirstName.Text.Trim
        txtLastName.Text = txtLastName.Text.Trim
        txtMobileNumber.Text = txtMobileNumber.Text.Trim

        'validating first name
        If (txtFirstName.Text = "") Then
            MsgBox("نام را وارد کنید")
            txtFirstName.Focus()
            Return False
        End If


        'validating lastname
        If (txtLastName.Text = "") Then
            MsgBox("نام خانوادگی را وارد کنید")
            txtLastName.Focus()
            Return False
        End If

        'validating mobile number
        If (txtMobileNumber.Text = "") Then
            MsgBox("شماره موبایل را وارد کنید")
            txtMobileNumber.Focus()
            Return False
        End If

        ' The length check comes first, so Substring(0, 2) below always has two characters to
        ' read.
        If Not txtMobileNumber.Text.Length = 11 Then
            MsgBox("شماره موبایل صحیح نمی باشد، تعداد ارقام شماره موبایل باید 11 رقم باشد")
            txtMobileNumber.Focus()
            Return False
        End If

        ' Only ASCII '0' to '9' pass this check, so digits from other scripts are rejected.
        If Not txtMobileNumber.Text.All(Function(c) c >= "0"c AndAlso c <= "9"c) Then
            MsgBox("شماره موبایل صحیح نمی باشد، شماره موبایل الزاما باید از اعداد تشکیل شده باشد")
            txtMobileNumber.Focus()
            Return False
        End If

        If Not txtMobileNumber.Text.Substring(0, 2) = "09" Then
            MsgBox("شماره موبایل صحیح نمی باشد، شماره موبایل الزاما باید با 09 شروع شود")
            txtMobileNumber.Focus()
            Return False
        End If


        Return True

    End Function


    ''' <summary>
    ''' Opens a new connection on each call. It returns True only when ExecuteNonQuery completes.
    ''' Any exception is shown and gives False.
    ''' </summary>
    Private Function InsertRecord() As Boolean


        Dim cn As New SqlConnection
        Try


            cn.ConnectionString = My.Settings.PhoneBookDBConnectionString

            cn.Open()


            Dim cmd As New SqlCommand
            cmd.Connection = cn

            cmd.CommandText = "INSERT INTO  PhoneBook (RowID, FirstName, LastName, PhoneNumber, MobileNumber, Address, MaleOrFemale_ID) VALUES (@RowID, @FirstName, @LastName, @PhoneNumber, @MobileNumber, @Address, @MaleOrFemale_ID) "
            cmd.Connection = cn

            cmd.Parameters.AddWithValue("@RowID", txtRowID.Text)
            cmd.Parameters.AddWithValue("@FirstName", txtFirstName.Text)
            cmd.Parameters.AddWithValue("@LastName", txtLastName.Text)
            cmd.Parameters.AddWithValue("@PhoneNumber", txtPhoneNumber.Text)
            cmd.Parameters.AddWithValue("@MobileNumber", txtMobileNumber.Text)
            cmd.Parameters.AddWithValue("@Address", txtAddress.Text)

            ' Male maps to 1 and female to 2. If neither radio is checked, DBNull stores NULL.
            If (rdoMale.Checked) Then
                cmd.Parameters.AddWithValue("@MaleOrFemale_ID", 1)
            Else
                If (rdoFemale.Checked) Then
                    cmd.Parameters.AddWithValue("@MaleOrFemale_ID", 2)
                Else
                    cmd.Parameters.AddWithValue("@MaleOrFemale_ID", DBNull.Value)
                End If
            End If

            cmd.ExecuteNonQuery()

            cn.Close()


            Return True


        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            ' Runs after both success and failure. Calling Close on a connection that is already
            ' closed has no effect.
            cn.Close()
        End Try

    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
