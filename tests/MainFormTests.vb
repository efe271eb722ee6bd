''' <summary>
''' Checks the main window's start-up state, how selecting in the list sets the current index, how
''' Remove updates both the list and the collection, and that Exit disposes the window. Records come
''' from AddRecords, and Messages captures and answers any message boxes.
''' </summary>
Public Class MainFormTests
    Inherits FormTest

    <Fact>
    Public Sub StartShowsListButtonsAndBackground()
        Assert.True(form.Visible)
        Assert.Equal("Pet Vaccines", form.Text)
        Assert.True(form.lstVaccinations.Visible)
        Assert.NotNull(form.BackgroundImage)
    End Sub

    <Fact>
    Public Sub SelectingALineMakesItCurrent()
        AddRecords("Rex", "Tom")

        form.lstVaccinations.SelectedIndex = 1

        Assert.Equal(1, form.current)
    End Sub

    <Fact>
    Public Sub RemoveTakesTheSelectedEntryOutOfListAndCollection()
        AddRecords("Rex", "Tom")
        form.lstVaccinations.SelectedIndex = 0

        Assert.Empty(Messages(AddressOf form.btnRemove.PerformClick))

        Assert.Equal(1, form.vaccineCollection.Count)
        ' With one record left, index 1 reads it, so this collection counts from 1.
        Assert.Equal("Tom", form.vaccineCollection(1).Name)
        Assert.Equal(1, form.lstVaccinations.Items.Count)
        Assert.StartsWith("Tom   |", CStr(form.lstVaccinations.Items(0)))
    End Sub

    <Fact>
    Public Sub RemovingTheLastEntryShowsNoMessageAndThenNothingIsLeftToRemove()
        AddRecords("Rex")
        form.lstVaccinations.SelectedIndex = 0

        ' Removing the only record empties the list without showing any message.
        Assert.Empty(Messages(AddressOf form.btnRemove.PerformClick))
        Assert.Equal(0, form.lstVaccinations.Items.Count)

        ' With the list empty, a second Remove shows only this error and changes nothing.
        Assert.Equal({"Error. Nothing to remove."}, Messages(AddressOf form.btnRemove.PerformClick))
        Assert.Equal(0, form.vaccineCollection.Count)
        Assert.Equal(0, form.lstVaccinations.Items.Count)
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        form.ExitToolStripMenuItem.PerformClick()

        ' Exit disposes the window rather than only hiding it.
        Assert.True(form.IsDisposed)
    End Sub

End Class
