<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddVaccineForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblVaccine = New System.Windows.Forms.Label()
        Me.txtVaccine = New System.Windows.Forms.TextBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.lblVet = New System.Windows.Forms.Label()
        Me.txtVet = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(20, 23)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(90, 20)
        Me.lblName.Text = "Pet Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(115, 20)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(200, 20)
        Me.txtName.TabIndex = 0
        '
        'lblVaccine
        '
        Me.lblVaccine.Location = New System.Drawing.Point(20, 58)
        Me.lblVaccine.Name = "lblVaccine"
        Me.lblVaccine.Size = New System.Drawing.Size(90, 20)
        Me.lblVaccine.Text = "Vaccine:"
        '
        'txtVaccine
        '
        Me.txtVaccine.Location = New System.Drawing.Point(115, 55)
        Me.txtVaccine.Name = "txtVaccine"
        Me.txtVaccine.Size = New System.Drawing.Size(200, 20)
        Me.txtVaccine.TabIndex = 1
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(20, 93)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(90, 20)
        Me.lblDate.Text = "Date Given:"
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(115, 90)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(200, 20)
        Me.txtDate.TabIndex = 2
        '
        'lblVet
        '
        Me.lblVet.Location = New System.Drawing.Point(20, 128)
        Me.lblVet.Name = "lblVet"
        Me.lblVet.Size = New System.Drawing.Size(90, 20)
        Me.lblVet.Text = "Vet:"
        '
        'txtVet
        '
        Me.txtVet.Location = New System.Drawing.Point(115, 125)
        Me.txtVet.Name = "txtVet"
        Me.txtVet.Size = New System.Drawing.Size(200, 20)
        Me.txtVet.TabIndex = 3
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightSeaGreen
        Me.btnSave.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(115, 165)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(175, 51)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "&Save Vaccine"
        Me.btnSave.UseVisualStyleBackColor = false
        '
        'AddVaccineForm
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 235)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblVaccine)
        Me.Controls.Add(Me.txtVaccine)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.lblVet)
        Me.Controls.Add(Me.txtVet)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "AddVaccineForm"
        Me.Text = "Add A Vaccine"
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblVaccine As System.Windows.Forms.Label
    Friend WithEvents txtVaccine As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents lblVet As System.Windows.Forms.Label
    Friend WithEvents txtVet As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button

End Class
