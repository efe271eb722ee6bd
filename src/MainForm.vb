Imports System.IO
Imports System.Drawing.Printing

Public Class MainForm

    Friend vaccineCollection As New Collection
    Friend current As Integer

    Public Sub DisplayData()
        lstVaccinations.Items.Clear()
        For i As Integer = 1 To vaccineCollection.Count
            ' Save writes records in this same format, so a change to one should be made to the
            ' other.
            lstVaccinations.Items.Add(vaccineCollection(i).Name & "   |   " & vaccineCollection(i).Vaccine & " vaccine   |   Administered: " & vaccineCollection(i).DateGiven & "   |   By: " & vaccineCollection(i).Vet)
        Next
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim newVaccination As New VaccinationClass
        vaccineCollection.Add(newVaccination)
        ' Count - 1 is the new item's zero-based list position; after adding a third vaccination,
        ' current is 2.
        current = vaccineCollection.Count - 1
        Dim addVac As New AddVaccineForm(newVaccination)
        addVac.ShowDialog()

    End Sub

    Private Sub lstNames_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVaccinations.SelectedIndexChanged
        ' Becomes -1 when nothing is selected.
        current = lstVaccinations.SelectedIndex
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Try
            ' The list index starts at 0 and the collection is read from 1, so list entry 0 is
            ' item 1. With nothing to remove, Remove fails and the message below is shown.
            vaccineCollection.Remove(current + 1)
            current = 0
            DisplayData()
            ' An emptied list has no entry 0 to select: -1 selects nothing.
            lstVaccinations.SelectedIndex = Math.Min(current, lstVaccinations.Items.Count - 1)
        Catch
            MessageBox.Show("Error. Nothing to remove.")
        End Try

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        Dim aboutDialog As AboutForm = New AboutForm
        aboutDialog.ShowDialog()

    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click

        Try
            ' Each save appends the whole list after whatever the file already holds.
            Dim objWrite As StreamWriter = File.AppendText("PetVaccines.txt")
            For i As Integer = 1 To vaccineCollection.Count
                objWrite.WriteLine(vaccineCollection(i).Name & "   |   " & vaccineCollection(i).Vaccine & " vaccine   |   Administered: " & vaccineCollection(i).DateGiven & "   |   By: " & vaccineCollection(i).Vet)
                objWrite.WriteLine()
            Next
            objWrite.Close()
            If MessageBox.Show("Success! Your record has been saved as:" & vbNewLine & "   " & vbNewLine & "PetVaccines.txt" & vbNewLine & vbNewLine & "Would you like to view it now?", "Saved", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Process.Start("Notepad.Exe", "PetVaccines.txt")
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click

        pdPrint.Print()

    End Sub

    Private Sub pdPrint_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdPrint.PrintPage

        Dim xLoc As Integer = 10
        Dim yLoc As Integer = 50

        Try
            ' Printing reads the saved file rather than the list, so entries added since the last
            ' save are not printed.
            Dim rStream As StreamReader = File.OpenText("PetVaccines.txt")

            While rStream.Peek <> -1
                e.Graphics.DrawString(rStream.ReadLine(), New Font("Courier New", 12, FontStyle.Regular), Brushes.Black, xLoc, yLoc)
                ' Lines are drawn 14 units apart from y = 50, so the third line lands at 78.
                yLoc = yLoc + 14
            End While

            rStream.Close()
        Catch
            MessageBox.Show("Error opening file.")
        End Try
     
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub OpenRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenRecordToolStripMenuItem.Click
        Process.Start("Notepad.Exe", "PetVaccines.txt")
    End Sub
End Class
