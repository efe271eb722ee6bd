Public Class AddVaccineForm

    ' The record that btnAdd_Click has just added to the main window's collection.
    Private vaccination As VaccinationClass

    Public Sub New(ByVal newVaccination As VaccinationClass)
        InitializeComponent()
        vaccination = newVaccination
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        vaccination.Name = txtName.Text
        vaccination.Vaccine = txtVaccine.Text
        vaccination.DateGiven = txtDate.Text
        vaccination.Vet = txtVet.Text
        MainForm.DisplayData()
        Me.Close()
    End Sub

End Class
