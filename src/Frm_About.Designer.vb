<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_About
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
        Me.LBL_Nome = New System.Windows.Forms.Label()
        Me.LBL_Versione = New System.Windows.Forms.Label()
        Me.LBL_Copyright = New System.Windows.Forms.Label()
        Me.LBL_Societa = New System.Windows.Forms.Label()
        Me.BT_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LBL_Nome
        '
        Me.LBL_Nome.Location = New System.Drawing.Point(12, 12)
        Me.LBL_Nome.Name = "LBL_Nome"
        Me.LBL_Nome.Size = New System.Drawing.Size(330, 20)
        Me.LBL_Nome.TabIndex = 0
        '
        'LBL_Versione
        '
        Me.LBL_Versione.Location = New System.Drawing.Point(12, 40)
        Me.LBL_Versione.Name = "LBL_Versione"
        Me.LBL_Versione.Size = New System.Drawing.Size(330, 20)
        Me.LBL_Versione.TabIndex = 1
        '
        'LBL_Copyright
        '
        Me.LBL_Copyright.Location = New System.Drawing.Point(12, 68)
        Me.LBL_Copyright.Name = "LBL_Copyright"
        Me.LBL_Copyright.Size = New System.Drawing.Size(330, 20)
        Me.LBL_Copyright.TabIndex = 2
        '
        'LBL_Societa
        '
        Me.LBL_Societa.Location = New System.Drawing.Point(12, 96)
        Me.LBL_Societa.Name = "LBL_Societa"
        Me.LBL_Societa.Size = New System.Drawing.Size(330, 20)
        Me.LBL_Societa.TabIndex = 3
        '
        'BT_OK
        '
        Me.BT_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BT_OK.Location = New System.Drawing.Point(269, 127)
        Me.BT_OK.Name = "BT_OK"
        Me.BT_OK.Size = New System.Drawing.Size(73, 28)
        Me.BT_OK.TabIndex = 4
        Me.BT_OK.Text = "Ok"
        Me.BT_OK.UseVisualStyleBackColor = True
        '
        'Frm_About
        '
        Me.AcceptButton = Me.BT_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(356, 167)
        Me.Controls.Add(Me.LBL_Nome)
        Me.Controls.Add(Me.LBL_Versione)
        Me.Controls.Add(Me.LBL_Copyright)
        Me.Controls.Add(Me.LBL_Societa)
        Me.Controls.Add(Me.BT_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_About"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Informazioni su"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LBL_Nome As System.Windows.Forms.Label
    Friend WithEvents LBL_Versione As System.Windows.Forms.Label
    Friend WithEvents LBL_Copyright As System.Windows.Forms.Label
    Friend WithEvents LBL_Societa As System.Windows.Forms.Label
    Friend WithEvents BT_OK As System.Windows.Forms.Button
End Class
