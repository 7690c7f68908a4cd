' Lists phone-book contacts in a grid, filtered by a last-name search, and opens other forms to
' add or edit them. FillGrid runs on load, on Find and after each confirmed delete, and each time
' it re-queries using the current search text. Edit passes the selected row's RowID to the edit
' form. Delete asks for Yes/No confirmation and then removes that row.
Imports System.Data.SqlClient

Namespace PhoneBook
Public Class FrmManageContacts
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        FillGrid()
    End Sub

    Private Sub FillGrid()
        Using cn As New SqlConnection
            cn.ConnectionString = My.Settings.PhoneBookDBConnectionString
            cn.Open()

            Dim cmd As New SqlCommand
            cmd.Connection = cn
            ' The search text is wrapped in % on both sides, so it matches anywhere in the last
            ' name ("ab" matches "Sabet"), and an empty box matches every non-null last name. The
            ' LEFT JOIN keeps contacts whose gender reference has no match and shows their gender
            ' as empty.
            cmd.CommandText = "SELECT P.RowID, P.FirstName, P.LastName, P.PhoneNumber, P.MobileNumber, P.Address, M.MaleOrFemale  FROM PhoneBook P LEFT JOIN MaleOrFemale M ON P.MaleOrFemale_ID = M.RowID WHERE (P.LastName LIKE N'%' + @SearchParam  + '%') "
            cmd.Parameters.AddWithValue("@SearchParam", txtSearchLastName.Text)

            Dim da = New SqlDataAdapter()
            da.SelectCommand = cmd
            Dim dt As New Data.DataTable()
            da.Fill(dt)
            cn.Close()
            DataGridView1.DataSource = dt
        End Using
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim addNewContact As New FrmAddContact
        addNewContact.ShowDialog()
    End Sub

    Private Sub FrmManageContacts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        FillGrid()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Dim editContact As New FrmEditContact
        ' The RowID column from the grid's query identifies the record, and it is set before
        ' ShowDialog so the edit form has it when it opens.
        editContact.RowID = DataGridView1.CurrentRow.Cells("RowID").Value
        editContact.ShowDialog()
    End Sub

    Private Function DeleteRecord() As Boolean
        Dim cn As New SqlConnection
        Try
            cn.ConnectionString = My.Settings.PhoneBookDBConnectionString
            cn.Open()

            Dim cmd = New SqlCommand
            cmd.Connection = cn
            cmd.CommandText = "DELETE FROM PhoneBook WHERE (RowID = @RowID) "
            cmd.Connection = cn
            cmd.Parameters.AddWithValue("@RowID", DataGridView1.CurrentRow.Cells("RowID").Value)
            cmd.ExecuteNonQuery()
            cn.Close()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            cn.Close()
        End Try

    End Function

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If (MsgBox("آیا از حذف رکورد انتخاب شده مطمئن هستید", MsgBoxStyle.YesNo, "تایید حذف") = MsgBoxResult.Yes) Then
            DeleteRecord()
            ' The grid is reloaded whether or not the delete succeeded, because the Boolean result
            ' of DeleteRecord is not checked.
            FillGrid()
        End If
    End Sub
End Class
End Namespace
