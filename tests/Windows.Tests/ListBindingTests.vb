Imports System.Windows.Forms
Imports WIC.LocalCache

''' <summary>
''' Fm1, Filter Journal View: a list bound to dictionary items behind an "(all)" entry shows each item's description and
''' gives its code, as the window's status and value type lists read them.
''' </summary>
Public Class ListBindingTests

    <Fact>
    Public Sub AListOfDictionaryItemsBehindAnAllEntryShowsTheirDescriptionsAndGivesTheirCodes()
        Dim statuses As New DictionaryListItems()
        statuses.Add(New DictionaryListItem(Dictionary.DictionaryCategoryEnum.JournalStatus, "O", "Open", "1"))
        statuses.Add(New DictionaryListItem(Dictionary.DictionaryCategoryEnum.JournalStatus, "P", "Posted", "2"))
        statuses.Insert(0, "(all)")

        Using list As New ComboBox()
            list.BindingContext = New BindingContext()
            list.ValueMember = "ExternalID"
            list.DisplayMember = "Description"
            list.DataSource = statuses
            list.SelectedIndex = 2

            Assert.Equal("(all)", list.GetItemText(list.Items(0)))
            Assert.Equal("Posted", list.GetItemText(list.Items(2)))
            Assert.Equal("P", list.SelectedValue)
        End Using
    End Sub

End Class
