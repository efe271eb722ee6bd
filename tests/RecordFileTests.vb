''' <summary>
''' Checks saving, viewing and printing of PetVaccines.txt in the test's own folder. Notepad is
''' replaced by a script, placed first on PATH, that writes the path it was given to notepad.log, so
''' NotepadFile can report which file was opened. Dispose restores PATH before the base class
''' deletes the folder. Printing goes to a PreviewPrintController, and InkedRows finds the pixel
''' rows that hold dark ink, so the tests can check where lines fall and how many there are.
''' </summary>
Public Class RecordFileTests
    Inherits FormTest

    Private ReadOnly startPath As String = Environment.GetEnvironmentVariable("PATH")

    ' A Notepad.Exe first on PATH that notes the file that it was given.
    Public Sub New()
        ' The script runs through its shebang line, so this needs a Unix-like system; quoting $1
        ' keeps a path with spaces whole.
        File.WriteAllText("Notepad.Exe", "#!/bin/sh" & vbLf & "echo ""$1"" > notepad.log" & vbLf)
        Process.Start("chmod", "+x Notepad.Exe").WaitForExit()
        ' PATH entries are colon-separated, and the test folder comes first, so this Notepad.Exe
        ' is found before any other.
        Environment.SetEnvironmentVariable("PATH", folder & ":" & startPath)
    End Sub

    Public Overrides Sub Dispose()
        Environment.SetEnvironmentVariable("PATH", startPath)
        MyBase.Dispose()
    End Sub

    ' The file that Notepad was started on, once it has started.
    Private Shared Function NotepadFile() As String
        ' The script runs in its own process and may finish after the click returns, so this polls
        ' up to 100 times, 100 ms apart; Nothing means it never ran.
        For wait As Integer = 1 To 100
            If File.Exists("notepad.log") Then Return File.ReadAllText("notepad.log").Trim()
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub SaveAppendsEachRecordOnceAndYesOpensTheFileInNotepad()
        ' An existing line shows that saving appends to the file rather than replacing it.
        File.WriteAllText("PetVaccines.txt", "earlier" & Environment.NewLine)
        AddRecords("Rex", "Tom")

        Dim shown As List(Of String) = Messages(AddressOf form.SaveToolStripMenuItem.PerformClick, DialogResult.Yes)

        Assert.Single(shown)
        Assert.Equal("PetVaccines.txt", NotepadFile())

        ' A second save appends only the record added since the first.
        AddRecords("Max")
        Assert.Single(Messages(AddressOf form.SaveToolStripMenuItem.PerformClick, DialogResult.No))
        Assert.Equal({"earlier",
                      "Rex   |   Rabies vaccine   |   Administered: 2026-03-01   |   By: Dr Lee", "",
                      "Tom   |   Rabies vaccine   |   Administered: 2026-03-01   |   By: Dr Lee", "",
                      "Max   |   Rabies vaccine   |   Administered: 2026-03-01   |   By: Dr Lee", ""},
                     File.ReadAllLines("PetVaccines.txt"))
    End Sub

    <Fact>
    Public Sub ViewOpensTheFileInNotepad()
        form.OpenRecordToolStripMenuItem.PerformClick()

        Assert.Equal("PetVaccines.txt", NotepadFile())
    End Sub

    ' The rows of the page that hold ink.
    Private Shared Function InkedRows(page As Image) As List(Of Integer)
        Dim rows As New List(Of Integer)
        For y As Integer = 0 To page.Height - 1
            ' Only the first 400 columns are scanned, and a row is recorded once, at its first
            ' mostly opaque, dark pixel.
            For x As Integer = 0 To 399
                Dim pixel As Color = DirectCast(page, Bitmap).GetPixel(x, y)
                If pixel.A > 128 AndAlso pixel.GetBrightness() < 0.5 Then rows.Add(y) : Exit For
            Next
        Next
        Return rows
    End Function

    <Fact>
    Public Sub PrintDrawsTheSavedLinesOneFontHeightApart()
        File.WriteAllLines("PetVaccines.txt", {"Rex", "", "Tom"})
        Dim preview As New Printing.PreviewPrintController
        form.pdPrint.PrintController = preview
        Dim lineHeight As Single = New Font("Courier New", 12).GetHeight()

        Assert.Empty(Messages(AddressOf form.PrintToolStripMenuItem.PerformClick))

        ' Line 1 from y = 50 and line 3 two font heights lower; the empty line 2 leaves no ink.
        Dim line3 As Single = 50 + 2 * lineHeight
        Dim rows As List(Of Integer) = InkedRows(preview.GetPreviewPageInfo()(0).Image)
        Assert.Contains(rows, Function(y) y >= 50 AndAlso y < 50 + lineHeight)
        Assert.Contains(rows, Function(y) y >= line3 AndAlso y < line3 + lineHeight)
        Assert.All(rows, Sub(y) Assert.True((y >= 50 AndAlso y < 50 + lineHeight) OrElse (y >= line3 AndAlso y < line3 + lineHeight), "ink at row " & y))
    End Sub

    <Fact>
    Public Sub PrintGoesOnOnANewPagePastTheBottomMargin()
        File.WriteAllLines("PetVaccines.txt", Enumerable.Repeat("Rex", 60))
        Dim preview As New Printing.PreviewPrintController
        form.pdPrint.PrintController = preview

        Assert.Empty(Messages(AddressOf form.PrintToolStripMenuItem.PerformClick))

        ' Each line is printed once: each starts a band of inked rows.
        Dim pages As Printing.PreviewPageInfo() = preview.GetPreviewPageInfo()
        ' Sixty lines do not fit above the bottom margin of one page, so printing goes on to a
        ' second page.
        Assert.Equal(2, pages.Length)
        Dim printed As Integer = 0
        For Each page As Printing.PreviewPageInfo In pages
            Dim rows As List(Of Integer) = InkedRows(page.Image)
            ' A row with no ink in the row above starts a band; for example, ink at rows 50 to 60
            ' and 68 to 78 counts as 2.
            printed += rows.Where(Function(y) Not rows.Contains(y - 1)).Count()
        Next
        Assert.Equal(60, printed)
    End Sub

    <Fact>
    Public Sub PrintWithNoSavedFileShowsTheError()
        form.pdPrint.PrintController = New Printing.PreviewPrintController

        ' The fresh folder has no PetVaccines.txt, so opening it fails and the only message shown
        ' is this error.
        Assert.Equal({"Error opening file."}, Messages(AddressOf form.PrintToolStripMenuItem.PerformClick))
    End Sub

End Class
