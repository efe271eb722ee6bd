''' <summary>
''' Drives the main window's dialogs through their own buttons: records are typed into the Add form
''' and then checked in the list, and the About dialog is opened and closed. Each dialog is answered
''' from WhileModal's timer while the click that opened it is still waiting.
''' </summary>
Public Class DialogTests
    Inherits FormTest

    ' Add A Vaccine, with its form filled in and saved.
    Private Sub EnterRecord(name As String, vaccine As String, dateGiven As String, vet As String)
        WhileModal(AddressOf form.btnAdd.PerformClick,
            Sub(opened)
                Dim addForm As AddVaccineForm = DirectCast(opened, AddVaccineForm)
                addForm.txtName.Text = name
                addForm.txtVaccine.Text = vaccine
                addForm.txtDate.Text = dateGiven
                addForm.txtVet.Text = vet
                addForm.btnSave.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub AddShowsEachFilledRecordInTheList()
        EnterRecord("Rex", "Rabies", "2026-03-01", "Dr Lee")
        ' The date is free text: "spring" is kept exactly as typed.
        EnterRecord("Tom", "Distemper", "spring", "Dr Kim")

        ' Each line joins the name, the vaccine with " vaccine" after it, the date and the vet
        ' with spaced bars, in the order the records were added.
        Assert.Equal({"Rex   |   Rabies vaccine   |   Administered: 2026-03-01   |   By: Dr Lee",
                      "Tom   |   Distemper vaccine   |   Administered: spring   |   By: Dr Kim"},
                     form.lstVaccinations.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub AboutOpensAsADialogThatItsButtonCloses()
        Dim about As AboutForm = Nothing

        WhileModal(AddressOf form.AboutToolStripMenuItem.PerformClick,
            Sub(opened)
                about = DirectCast(opened, AboutForm)
                about.btnOK.PerformClick()
            End Sub)

        Assert.NotNull(about)
        ' Once OK has run, the dialog is no longer visible.
        Assert.False(about.Visible)
    End Sub

End Class
