Imports System.IO
Imports Skype_Call_Reminder

''' <summary>
''' Tests for the two contact lists on the main window: the handle list (cntctnmbrListBox) and the
''' name list (cntcListBox) are paired by index. Most tests start from WithContacts, which writes
''' List1.txt and List2.txt with three lines each and then shows the window.
''' </summary>
Public Class ContactsTests
    Inherits WindowTest

    <Fact>
    Public Sub PickingInEitherListMovesTheOtherAndFillsTheCallBox()
        Dim main As Form2 = WithContacts()
        ' Pick raises mouse down and up instead of setting SelectedIndex, so the lists' mouse
        ' handlers run. Picking name index 1 must select handle index 1 and put the clicked text
        ' into UsrBox. Picking handle index 0 then moves the name list back to 0 and puts the
        ' handle in UsrBox.
        Pick(main.cntcListBox, 1)
        Assert.Equal(1, main.cntctnmbrListBox.SelectedIndex)
        Assert.Equal("Bob Phone", main.UsrBox.Text)
        Pick(main.cntctnmbrListBox, 0)
        Assert.Equal(0, main.cntcListBox.SelectedIndex)
        Assert.Equal("alice.k", main.UsrBox.Text)
    End Sub

    <Fact>
    Public Sub PlusNumberWithHyphenOrParenthesesIsRefused()
        Dim main As Form2 = WithContacts()
        ' Assigning a "+" number that holds a hyphen clears UsrBox and shows one message. The
        ' parentheses case does the same, so exactly two messages are recorded, in this order.
        main.UsrBox.Text = "+1-202-5550123"
        Assert.Equal("", main.UsrBox.Text)
        main.UsrBox.Text = "+1(202)5550123"
        Assert.Equal("", main.UsrBox.Text)
        Assert.Equal({"Hyphens not allowed!", "Parentheses not allowed!"}, Boxes.Shown)
    End Sub

    <Fact>
    Public Sub ImportStartsTheClientFirstThenFillsBothListsFromItsFriends()
        ' Each friend line is a handle and a display name split by a tab. After import, the
        ' handles fill the handle list and the names fill the name list, in file order.
        WriteFriends("alice.k" & vbTab & "Alice Kay", "bob77" & vbTab & "Bob Seven")
        ' Before the main window loads, its client is not running.
        Dim main As Form2 = Global.Skype_Call_Reminder.My.MyProject.Forms.Form2
        ' The first Import shows the wait message and starts the client, but it adds nothing to
        ' either list.
        main.ImprtMenu.PerformClick()
        Assert.Equal({"You must wait for Skype to load and then try again."}, Boxes.Shown)
        Assert.True(main.Skype.Client.IsRunning)
        Assert.Empty(main.cntcListBox.Items)
        ' These leftover entries must be gone after the second Import, which shows that import
        ' replaces both lists rather than appending to them.
        main.cntcListBox.Items.Add("Old Name")
        main.cntctnmbrListBox.Items.Add("old.name")

        main.ImprtMenu.PerformClick()

        Assert.Equal({"alice.k", "bob77"}, Items(main.cntctnmbrListBox))
        Assert.Equal({"Alice Kay", "Bob Seven"}, Items(main.cntcListBox))
        ' lodecntcts is called directly rather than through a menu, and only its last message is
        ' checked.
        main.lodecntcts()
        Assert.Equal("3", Boxes.Shown.Last())
    End Sub

    <Fact>
    Public Sub AddContactPutsHandleAndNameAtOneIndexAndRefusesAnEmptyField()
        Dim main As Form2 = WithContacts()
        ' With only the handle filled, Add shows a message and adds nothing, so the handle list
        ' keeps the three loaded entries.
        main.AdContctMenuItem.PerformClick()
        Dim add As aliasInfo = Application.OpenForms.OfType(Of aliasInfo).Single()
        add.hndlTextBox.Text = "dora.d"
        add.adButton.PerformClick()
        Assert.Equal({"Enter a Skype name or number and a full name first!"}, Boxes.Shown)
        Assert.Equal(3, main.cntctnmbrListBox.Items.Count)

        add.fllnmeTextBox.Text = "Dora Dee"
        add.adButton.PerformClick()

        ' Once both fields are filled, the pair lands at index 3 in both lists, right after the
        ' loaded entries, and the add window disposes itself.
        Assert.Equal(3, main.cntctnmbrListBox.Items.IndexOf("dora.d"))
        Assert.Equal(3, main.cntcListBox.Items.IndexOf("Dora Dee"))
        Assert.True(add.IsDisposed)
    End Sub

    <Fact>
    Public Sub EditSelectedReplacesTheClickedEntryAndOnlyIt()
        Dim main As Form2 = WithContacts()
        ' With no selection, Edit only warns and opens no edit window.
        main.EdtLstMenu.PerformClick()
        Assert.Equal({"You must select a entry to edit first!"}, Boxes.Shown)
        Assert.Empty(Application.OpenForms.OfType(Of EdtNtry))

        Pick(main.cntcListBox, 1)
        main.EdtLstMenu.PerformClick()
        Dim edit As EdtNtry = Application.OpenForms.OfType(Of EdtNtry).Single()
        ' The edit window gets the clicked name and its index as text ("1" for the second entry).
        ' Saving replaces only that name, and the handle list is left unchanged.
        Assert.Equal("Bob Phone", edit.theoldntryTextBox.Text)
        Assert.Equal("1", edit.ndxBox.Text)
        edit.thenewntryTextBox.Text = "Robert Phone"
        edit.svButton.PerformClick()

        Assert.Equal({"Alice Kay", "Robert Phone", "Carl Short"}, Items(main.cntcListBox))
        Assert.Equal({"alice.k", "+12025550123", "+1202555012"}, Items(main.cntctnmbrListBox))
        Assert.True(edit.IsDisposed)
    End Sub

    <Fact>
    Public Sub DeleteSelectedRemovesFromBothListsAndOnlyYesRewritesTheFiles()
        Dim main As Form2 = WithContacts()
        main.DaleteMenu.PerformClick()
        Assert.Equal({"You must select a contact first."}, Boxes.Shown)

        Pick(main.cntcListBox, 0)
        main.DaleteMenu.PerformClick()
        ' With the default Yes reply, deleting index 0 rewrites both files from the lists, leaving
        ' two lines in each, and ends with a confirmation.
        Assert.Equal({"+12025550123", "+1202555012"}, File.ReadAllLines(Folder & "List1.txt"))
        Assert.Equal({"Bob Phone", "Carl Short"}, File.ReadAllLines(Folder & "List2.txt"))
        Assert.Equal("Change saved!", Boxes.Shown.Last())

        ' Answering No still removes the picked pair from both lists, but List2.txt keeps what the
        ' earlier Yes wrote.
        Boxes.Reply = Function(text) DialogResult.No
        Pick(main.cntcListBox, 1)
        main.DaleteMenu.PerformClick()
        Assert.Equal({"+12025550123"}, Items(main.cntctnmbrListBox))
        Assert.Equal({"Bob Phone"}, Items(main.cntcListBox))
        Assert.Equal({"Bob Phone", "Carl Short"}, File.ReadAllLines(Folder & "List2.txt"))
    End Sub

    <Fact>
    Public Sub SaveAllNeedsRegistrationThenWritesBothListsPaired()
        Dim main As Form2 = WithContacts()
        ' Deleting the file first lets the test prove that the unregistered save writes nothing.
        File.Delete(Folder & "List1.txt")
        main.SavCrrntMenu.PerformClick()
        Assert.Equal({"You must register to access this feature."}, Boxes.Shown)
        Assert.False(File.Exists(Folder & "List1.txt"))

        ' With paidBox checked, each list is saved to its own file one entry per line, the
        ' appended pair included, so line N of one file pairs with line N of the other.
        main.paidBox.Checked = True
        main.cntctnmbrListBox.Items.Add("dora.d")
        main.cntcListBox.Items.Add("Dora Dee")
        main.SavCrrntMenu.PerformClick()

        Assert.Equal({"alice.k", "+12025550123", "+1202555012", "dora.d"}, File.ReadAllLines(Folder & "List1.txt"))
        Assert.Equal({"Alice Kay", "Bob Phone", "Carl Short", "Dora Dee"}, File.ReadAllLines(Folder & "List2.txt"))
    End Sub
End Class
