Public Class RecordFileTests
    Inherits FormTest

    Private ReadOnly startPath As String = Environment.GetEnvironmentVariable("PATH")

    ' A Notepad.Exe first on PATH that notes the file that it was given.
    Public Sub New()
        File.WriteAllText("Notepad.Exe", "#!/bin/sh" & vbLf & "echo ""$1"" > notepad.log" & vbLf)
        Process.Start("chmod", "+x Notepad.Exe").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", folder & ":" & startPath)
    End Sub

    Public Overrides Sub Dispose()
        Environment.SetEnvironmentVariable("PATH", startPath)
        MyBase.Dispose()
    End Sub

    ' The file that Notepad was started on, once it has started.
    Private Shared Function NotepadFile() As String
        For wait As Integer = 1 To 100
            If File.Exists("notepad.log") Then Return File.ReadAllText("notepad.log").Trim()
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub SaveAppendsEachRecordAndYesOpensTheFileInNotepad()
        File.WriteAllText("PetVaccines.txt", "earlier" & Environment.NewLine)
        AddRecords("Rex", "Tom")

        Dim shown As List(Of String) = Messages(AddressOf form.SaveToolStripMenuItem.PerformClick, DialogResult.Yes)

        Assert.Single(shown)
        Assert.Equal({"earlier",
                      "Rex   |   Rabies vaccine   |   Administered: 2026-03-01   |   By: Dr Lee", "",
                      "Tom   |   Rabies vaccine   |   Administered: 2026-03-01   |   By: Dr Lee", ""},
                     File.ReadAllLines("PetVaccines.txt"))
        Assert.Equal("PetVaccines.txt", NotepadFile())
    End Sub

    <Fact>
    Public Sub ViewOpensTheFileInNotepad()
        form.OpenRecordToolStripMenuItem.PerformClick()

        Assert.Equal("PetVaccines.txt", NotepadFile())
    End Sub

    ' The rows among the page's top 200 that hold ink.
    Private Shared Function InkedRows(page As Bitmap) As List(Of Integer)
        Dim rows As New List(Of Integer)
        For y As Integer = 0 To 199
            For x As Integer = 0 To 399
                If page.GetPixel(x, y).A > 128 AndAlso page.GetPixel(x, y).GetBrightness() < 0.5 Then rows.Add(y) : Exit For
            Next
        Next
        Return rows
    End Function

    <Fact>
    Public Sub PrintDrawsTheSavedLinesFourteenUnitsApart()
        File.WriteAllLines("PetVaccines.txt", {"Rex", "", "Tom"})
        Dim preview As New Printing.PreviewPrintController
        form.pdPrint.PrintController = preview

        Assert.Empty(Messages(AddressOf form.PrintToolStripMenuItem.PerformClick))

        ' Line 1 from y = 50 and line 3 from y = 78; the empty line 2 leaves no ink.
        Dim rows As List(Of Integer) = InkedRows(DirectCast(preview.GetPreviewPageInfo()(0).Image, Bitmap))
        Assert.Contains(rows, Function(y) y >= 50 AndAlso y < 64)
        Assert.Contains(rows, Function(y) y >= 78 AndAlso y < 92)
        Assert.All(rows, Sub(y) Assert.True((y >= 50 AndAlso y < 64) OrElse (y >= 78 AndAlso y < 92), "ink at row " & y))
    End Sub

    <Fact>
    Public Sub PrintWithNoSavedFileShowsTheError()
        form.pdPrint.PrintController = New Printing.PreviewPrintController

        Assert.Equal({"Error opening file."}, Messages(AddressOf form.PrintToolStripMenuItem.PerformClick))
    End Sub

End Class
