' Keeps vaccination records in memory, lists them one per line, and lets the user add, remove,
' save, print and open them. The list box index is 0-based and the Collection is 1-based;
' `current` bridges them, set by list selection and by adding, and read by removal. Saving appends
' only records not yet in savedVaccinations to PetVaccines.txt, each followed by a blank line.
' Printing reads that file, not the collection, so it shows only saved lines. printedLines carries
' the file position across PrintPage calls and is reset before each print job.
Imports System.IO
Imports System.Drawing.Printing

Public Class MainForm

    ''' <summary>
    ''' Items come back as Object, so the member reads on vaccineCollection(i) are late-bound.
    ''' </summary>
    Friend vaccineCollection As New Collection
    Friend current As Integer
    ' Records that a save has already appended to PetVaccines.txt.
    Private savedVaccinations As New Collections.Generic.List(Of VaccinationClass)
    ' Lines of PetVaccines.txt that earlier pages of this printout have printed.
    Private printedLines As Integer

    ''' <summary>
    ''' Rebuilds the list from scratch, in the same line format that saving writes, so entry i - 1
    ''' always shows item i.
    ''' </summary>
    Public Sub DisplayData()
        lstVaccinations.Items.Clear()
        For i As Integer = 1 To vaccineCollection.Count
            lstVaccinations.Items.Add(vaccineCollection(i).Name & "   |   " & vaccineCollection(i).Vaccine & " vaccine   |   Administered: " & vaccineCollection(i).DateGiven & "   |   By: " & vaccineCollection(i).Vet)
        Next
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim newVaccination As New VaccinationClass
        ' The empty record joins the collection before the dialog opens, so it stays there even if
        ' the dialog sets nothing.
        vaccineCollection.Add(newVaccination)
        ' Turns the 1-based count into the 0-based list index of the new last entry: with 3
        ' records, current becomes 2, which is item 3.
        current = vaccineCollection.Count - 1
        Dim addVac As New AddVaccineForm(newVaccination)
        addVac.ShowDialog()

    End Sub

    Private Sub lstVaccinations_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVaccinations.SelectedIndexChanged
        ' With nothing selected this is -1, so removal asks for item 0 and fails into the error
        ' message.
        current = lstVaccinations.SelectedIndex
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Try
            ' The list index starts at 0 and the collection is read from 1, so list entry 0 is
            ' item 1. With nothing to remove, Remove fails and the message below is shown.
            vaccineCollection.Remove(current + 1)
            current = 0
            ' Example: with 3 records and entry 1 selected, item 2 is removed, the list shows 2
            ' entries, and entry 0 is selected.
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
            ' Each save appends the records that no earlier save wrote after whatever the file
            ' already holds.
            Dim objWrite As StreamWriter = File.AppendText("PetVaccines.txt")
            For i As Integer = 1 To vaccineCollection.Count
                ' VaccinationClass does not override Equals, so this matches the same object, not
                ' equal fields: two records with identical text are both written.
                If Not savedVaccinations.Contains(vaccineCollection(i)) Then
                    objWrite.WriteLine(vaccineCollection(i).Name & "   |   " & vaccineCollection(i).Vaccine & " vaccine   |   Administered: " & vaccineCollection(i).DateGiven & "   |   By: " & vaccineCollection(i).Vet)
                    ' The blank separator line is also read and printed as a line.
                    objWrite.WriteLine()
                    savedVaccinations.Add(vaccineCollection(i))
                End If
            Next
            ' Closing flushes the writer before Notepad can open the file.
            objWrite.Close()
            If MessageBox.Show("Success! Your record has been saved as:" & vbNewLine & "   " & vbNewLine & "PetVaccines.txt" & vbNewLine & vbNewLine & "Would you like to view it now?", "Saved", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Process.Start("Notepad.Exe", "PetVaccines.txt")
            End If
        Catch ex As Exception
            MessageBox.Show("Error. " & ex.Message)
        End Try

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click

        ' Without this reset, a second print job would skip the lines the first one printed.
        printedLines = 0
        pdPrint.Print()

    End Sub

    ''' <summary>
    ''' Runs once per page; yLoc restarts at 50 on each call.
    ''' </summary>
    Private Sub pdPrint_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdPrint.PrintPage

        Dim xLoc As Integer = 10
        Dim yLoc As Single = 50
        Dim printFont As New Font("Courier New", 12, FontStyle.Regular)

        Try
            Dim rStream As StreamReader = File.OpenText("PetVaccines.txt")
            ' Skips the lines earlier pages printed, so each page resumes where the last stopped.
            For skipped As Integer = 1 To printedLines
                rStream.ReadLine()
            Next

            While rStream.Peek <> -1
                ' A line that would pass the bottom margin starts the next page.
                If yLoc + printFont.GetHeight(e.Graphics) > e.MarginBounds.Bottom Then
                    ' Example: with a bottom margin of 1000 and a line height of 20, a line at y =
                    ' 990 would end at 1010, so this page ends and the print document asks for
                    ' another.
                    e.HasMorePages = True
                    Exit While
                End If
                e.Graphics.DrawString(rStream.ReadLine(), printFont, Brushes.Black, xLoc, yLoc)
                printedLines = printedLines + 1
                ' Lines are drawn one font height apart from y = 50.
                yLoc = yLoc + printFont.GetHeight(e.Graphics)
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
        ' The relative name resolves against the working directory, as in save and print.
        Process.Start("Notepad.Exe", "PetVaccines.txt")
    End Sub
End Class
