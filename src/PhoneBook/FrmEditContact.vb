' Loads one PhoneBook row, picked by the caller-set RowID, into the edit form's boxes and writes
' the edited values back. Load runs a parameterized SELECT that fills the text boxes and gender
' buttons; Save runs the input checks and only then calls UpdateRecord. RowID must be set before
' the form loads, since both the read and the update's WHERE clause key on it. A successful save
' moves RowID to the code box's value so later saves find the same row.
Namespace PhoneBook
Public Class FrmEditContact
    Public RowID As Integer

    Private Sub ShowSelectedRecordInfo()
        Dim cn As New SqlClient.SqlConnection
        cn.ConnectionString = My.Settings.PhoneBookDBConnectionString
        cn.Open()

        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = cn

        cmd.CommandText = "SELECT *  FROM PhoneBook WHERE (RowID = @RowID) "

        cmd.Parameters.AddWithValue("@RowID", RowID)

        Dim da As New SqlClient.SqlDataAdapter
        da.SelectCommand = cmd
        Dim dt As New DataTable
        da.Fill(dt)

        ' If no row matches, the boxes keep their designer values and no message is shown.
        If dt.Rows.Count > 0 Then
            txtRowID.Text = dt.Rows(0)("RowID").ToString()
            txtFirstName.Text = dt.Rows(0)("FirstName").ToString()
            txtLastName.Text = dt.Rows(0)("LastName").ToString()
            txtMobileNumber.Text = dt.Rows(0)("MobileNumber").ToString()
            txtPhoneNumber.Text = dt.Rows(0)("PhoneNumber").ToString()
            txtAddress.Text = dt.Rows(0)("Address").ToString()

            ' Gender is stored as an ID: 1 checks Male and 2 checks Female. Any other value,
            ' including NULL, whose ToString is an empty string, leaves both buttons as they were.
            If dt.Rows(0)("MaleOrFemale_ID").ToString() = "1" Then
                rdoMale.Checked = True
            ElseIf dt.Rows(0)("MaleOrFemale_ID").ToString() = "2" Then
                rdoFemale.Checked = True
            End If

        End If

        cn.Close()

    End Sub

    Private Sub FrmEditContact_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowSelectedRecordInfo()
    End Sub

    Private Function ValidatingInputData() As Boolean
        ' The trimmed text is written back into the boxes, so both these checks and the later
        ' update see it.
        txtFirstName.Text = txtFirstName.Text.Trim()
        txtLastName.Text = txtLastName.Text.Trim()
        txtMobileNumber.Text = txtMobileNumber.Text.Trim()

        If txtFirstName.Text = "" Then
            MsgBox("نام را وارد کنید")
            txtFirstName.Focus()
            Return False
        End If

        If txtLastName.Text = "" Then
            MsgBox("نام خانوادگی را وارد کنید")
            txtLastName.Focus()
            Return False
        End If

        If txtMobileNumber.Text = "" Then
            MsgBox("شماره موبایل را وارد کنید")
            txtMobileNumber.Focus()
            Return False
        End If

        ' This length check must come before the Substring below, so that Substring(0, 2) always
        ' has enough characters. For example, "0912345678" has 10 characters and is rejected here.
        If txtMobileNumber.Text.Length <> 11 Then
            MsgBox("شماره موبایل صحیح نمی باشد، تعداد ارقام شماره موبایل باید 11 رقم باشد")
            txtMobileNumber.Focus()
            Return False
        End If


        ' Only the ASCII digits 0 to 9 pass; other Unicode digits fail this test.
        If Not txtMobileNumber.Text.All(Function(c) c >= "0"c AndAlso c <= "9"c) Then
            MsgBox("شماره موبایل صحیح نمی باشد، شماره موبایل الزاما باید از اعداد تشکیل شده باشد")
            txtMobileNumber.Focus()
            Return False
        End If

        ' For example, "09123456789" passes every check, while "98912345678" fails here.
        If txtMobileNumber.Text.Substring(0, 2) <> "09" Then
            MsgBox("شماره موبایل صحیح نمی باشد، شماره موبایل الزاما باید با 09 شروع شود")
            txtMobileNumber.Focus()
            Return False
        End If

        Return True

    End Function


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not ValidatingInputData() Then
            Exit Sub
        End If

        ' UpdateRecord reports its own errors, so only success needs a message here.
        If UpdateRecord() Then
            MsgBox("اطلاعات با موفقیت ذخیره شدند")
        End If
    End Sub

    Private Function UpdateRecord() As Boolean
        Dim cn As New SqlClient.SqlConnection
        Try

            cn.ConnectionString = My.Settings.PhoneBookDBConnectionString
            cn.Open()

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = cn

            ' The WHERE clause keys on @RowIDForEdit, the record's code when the form was opened or
            ' last saved, while @RowID takes the code box, so editing that box changes the code.
            cmd.CommandText = "UPDATE PhoneBook SET RowID = @RowID, FirstName = @FirstName, LastName = @LastName, PhoneNumber = @PhoneNumber  , MobileNumber = @MobileNumber, Address = @Address, MaleOrFemale_ID = @MaleOrFemale_ID WHERE (RowID = @RowIDForEdit) "

            cmd.Connection = cn

            cmd.Parameters.AddWithValue("@RowIDForEdit", RowID)

            cmd.Parameters.AddWithValue("@RowID", txtRowID.Text)
            cmd.Parameters.AddWithValue("@FirstName", txtFirstName.Text)
            cmd.Parameters.AddWithValue("@LastName", txtLastName.Text)
            cmd.Parameters.AddWithValue("@PhoneNumber", txtPhoneNumber.Text)
            cmd.Parameters.AddWithValue("@MobileNumber", txtMobileNumber.Text)
            cmd.Parameters.AddWithValue("@Address", txtAddress.Text)

            ' If neither button is checked, NULL is stored rather than a default gender.
            If rdoMale.Checked = True Then
                cmd.Parameters.AddWithValue("@MaleOrFemale_ID", 1)
            ElseIf rdoFemale.Checked = True Then
                cmd.Parameters.AddWithValue("@MaleOrFemale_ID", 2)
            Else
                cmd.Parameters.AddWithValue("@MaleOrFemale_ID", DBNull.Value)
            End If

            ' The affected-row count is ignored, so an update that matches no row still returns
            ' True.
            cmd.ExecuteNonQuery()

            cn.Close()
            ' This runs only after the update succeeded, so the next save's WHERE key is the row's
            ' new code.
            RowID = txtRowID.Text

            Return True

        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            ' This runs after every path, and closing an already closed SqlConnection is allowed.
            cn.Close()
        End Try

    End Function

    ''' <summary>
    ''' The form closes without saving, so unsaved edits are dropped.
    ''' </summary>
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
