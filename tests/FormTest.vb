' Forms share one display: tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test gets the program's own main window, the My.Forms instance that the program starts,
' shown in an empty working folder.
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly form As MainForm = Global.PetVaccineProgram.My.MyProject.Forms.MainForm
    Protected ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly startFolder As String = Environment.CurrentDirectory

    Protected Sub New()
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        form.Show()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Environment.CurrentDirectory = startFolder
        Directory.Delete(folder, True)
    End Sub

    ' Adds records as btnAdd_Click does, without its form.
    Protected Sub AddRecords(ParamArray names As String())
        For Each name As String In names
            form.vaccineCollection.Add(New VaccinationClass With {.Name = name, .Vaccine = "Rabies", .DateGiven = "2026-03-01", .Vet = "Dr Lee"})
        Next
        form.DisplayData()
    End Sub

    ' Runs click; each modal form that it opens is handed once to answer, which closes it.
    Protected Shared Sub WhileModal(click As Action, answer As Action(Of Form))
        Dim answered As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each open As Form In Application.OpenForms
                        If open.Modal AndAlso open.Visible AndAlso answered.Add(open) Then
                            answer(open)
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            click()
        End Using
    End Sub

    ' The text of each message box that click shows, each answered with result.
    Protected Shared Function Messages(click As Action, Optional result As DialogResult = DialogResult.OK) As List(Of String)
        Dim shown As New List(Of String)
        WhileModal(click,
            Sub(box)
                ' Mono's message box keeps its text in this field.
                shown.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                box.DialogResult = result
            End Sub)
        Return shown
    End Function

End Class
