Imports System.IO
Imports PhoneBook
Imports PhoneBook.Classes

''' <summary>
''' The C# classes from the XML-file version of the program.
''' </summary>
Public Class LibraryTests
    Private Shared Function Fields(people As IEnumerable(Of Person)) As String()
        Return people.Select(Function(p) String.Join("|", p.Name, p.Phone, p.Address, p.Email, p.Birthday.ToString("o"))).ToArray()
    End Function

    <Fact>
    Public Sub LoadGivesBackEveryPersonThatSaveWrote()
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(Path.Combine(folder, "PhoneBook"))
        Dim saved As New SerializationController
        saved.People.Add(New Person With {.Name = "Ali", .Phone = "0211234567", .Address = "Tehran", .Email = "ali@example.com", .Birthday = New Date(1990, 5, 17)})
        saved.People.Add(New Person With {.Name = "زهرا", .Phone = "0317654321", .Address = "اصفهان", .Email = "zahra@example.com", .Birthday = New Date(1985, 12, 1, 8, 30, 0)})
        saved.People.Add(New Person With {.Name = "Sara"})

        saved.Save(folder)
        Dim loaded As New SerializationController
        Dim held As New Person With {.Name = "Reza"}
        loaded.People.Add(held)
        loaded.Load(folder & "\PhoneBook\settings.xml")

        Assert.Equal(Fields({held}.Concat(saved.People)), Fields(loaded.People))
    End Sub

    <Fact>
    Public Sub NewItemFormOpensWithItsIconAndTitleAndGivesBackWhatWasTyped()
        Using form As New NewItemForm(False)
            Assert.Equal("Edit Item", form.Text)
        End Using
        Using form As New NewItemForm(True)
            form.Show()
            form.Controls("textBoxNewItemName").Text = "Ali"
            form.Controls("textBoxNewItemPhone").Text = "0211234567"
            form.Controls("textBoxNewItemAddress").Text = "Tehran"
            form.Controls("textBoxNewItemEmail").Text = "ali@example.com"
            CType(form.Controls("dateTimePickerNewItemBirthday"), DateTimePicker).Value = New Date(1990, 5, 17)

            Assert.Equal("Add New Item", form.Text)
            Assert.Equal(16, form.Icon.Width)
            Assert.Equal({"Ali", "0211234567", "Tehran", "ali@example.com"}, {form.ItemName, form.ItemPhone, form.ItemAddress, form.ItemEmail})
            Assert.Equal(New Date(1990, 5, 17), form.ItemBirthday.Date)
        End Using
    End Sub
End Class
