<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Impostazioni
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Impostazioni))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LBL_COM_DESC = New System.Windows.Forms.Label()
        Me.LBL_Flusso = New System.Windows.Forms.Label()
        Me.CMB_Flusso = New System.Windows.Forms.ComboBox()
        Me.CMB_Parita = New System.Windows.Forms.ComboBox()
        Me.LBL_Porta = New System.Windows.Forms.Label()
        Me.LBL_Parita = New System.Windows.Forms.Label()
        Me.CMB_COM = New System.Windows.Forms.ComboBox()
        Me.CMB_Velocita = New System.Windows.Forms.ComboBox()
        Me.LBL_Dati = New System.Windows.Forms.Label()
        Me.CMB_Stop = New System.Windows.Forms.ComboBox()
        Me.LBL_Stop = New System.Windows.Forms.Label()
        Me.CMB_Dati = New System.Windows.Forms.ComboBox()
        Me.LBL_Velocita = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.CMB_Lingua = New System.Windows.Forms.ComboBox()
        Me.LBL_Lingua_DESC = New System.Windows.Forms.Label()
        Me.BT_Esci = New System.Windows.Forms.Button()
        Me.BT_Salva = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(9, 10)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(336, 180)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LBL_COM_DESC)
        Me.TabPage1.Controls.Add(Me.LBL_Flusso)
        Me.TabPage1.Controls.Add(Me.CMB_Flusso)
        Me.TabPage1.Controls.Add(Me.CMB_Parita)
        Me.TabPage1.Controls.Add(Me.LBL_Porta)
        Me.TabPage1.Controls.Add(Me.LBL_Parita)
        Me.TabPage1.Controls.Add(Me.CMB_COM)
        Me.TabPage1.Controls.Add(Me.CMB_Velocita)
        Me.TabPage1.Controls.Add(Me.LBL_Dati)
        Me.TabPage1.Controls.Add(Me.CMB_Stop)
        Me.TabPage1.Controls.Add(Me.LBL_Stop)
        Me.TabPage1.Controls.Add(Me.CMB_Dati)
        Me.TabPage1.Controls.Add(Me.LBL_Velocita)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Size = New System.Drawing.Size(328, 154)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Porta di Comunicazione"
        '
        'LBL_COM_DESC
        '
        Me.LBL_COM_DESC.ForeColor = System.Drawing.Color.Black
        Me.LBL_COM_DESC.Location = New System.Drawing.Point(6, 2)
        Me.LBL_COM_DESC.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBL_COM_DESC.Name = "LBL_COM_DESC"
        Me.LBL_COM_DESC.Size = New System.Drawing.Size(316, 50)
        Me.LBL_COM_DESC.TabIndex = 33
        Me.LBL_COM_DESC.Text = "Selezionare qui di seguito la porta COM (USB/Seriale) che si desidera utilizzare p" & _
            "er comunicare con l'hardware. Selezionare inoltre la velocità di comunicazione in" & _
            "dicata dal produttore."
        '
        'LBL_Flusso
        '
        Me.LBL_Flusso.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LBL_Flusso.Location = New System.Drawing.Point(178, 104)
        Me.LBL_Flusso.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBL_Flusso.Name = "LBL_Flusso"
        Me.LBL_Flusso.Size = New System.Drawing.Size(55, 16)
        Me.LBL_Flusso.TabIndex = 4
        Me.LBL_Flusso.Text = "Flusso:"
        Me.LBL_Flusso.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMB_Flusso
        '
        Me.CMB_Flusso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Flusso.Enabled = False
        Me.CMB_Flusso.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CMB_Flusso.FormattingEnabled = True
        Me.CMB_Flusso.Location = New System.Drawing.Point(238, 103)
        Me.CMB_Flusso.Margin = New System.Windows.Forms.Padding(2)
        Me.CMB_Flusso.Name = "CMB_Flusso"
        Me.CMB_Flusso.Size = New System.Drawing.Size(84, 21)
        Me.CMB_Flusso.TabIndex = 3
        '
        'CMB_Parita
        '
        Me.CMB_Parita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Parita.Enabled = False
        Me.CMB_Parita.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CMB_Parita.FormattingEnabled = True
        Me.CMB_Parita.Location = New System.Drawing.Point(238, 79)
        Me.CMB_Parita.Margin = New System.Windows.Forms.Padding(2)
        Me.CMB_Parita.Name = "CMB_Parita"
        Me.CMB_Parita.Size = New System.Drawing.Size(84, 21)
        Me.CMB_Parita.TabIndex = 2
        '
        'LBL_Porta
        '
        Me.LBL_Porta.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LBL_Porta.Location = New System.Drawing.Point(5, 55)
        Me.LBL_Porta.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBL_Porta.Name = "LBL_Porta"
        Me.LBL_Porta.Size = New System.Drawing.Size(55, 16)
        Me.LBL_Porta.TabIndex = 1
        Me.LBL_Porta.Text = "Porta:"
        Me.LBL_Porta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_Parita
        '
        Me.LBL_Parita.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LBL_Parita.Location = New System.Drawing.Point(178, 80)
        Me.LBL_Parita.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBL_Parita.Name = "LBL_Parita"
        Me.LBL_Parita.Size = New System.Drawing.Size(55, 16)
        Me.LBL_Parita.TabIndex = 3
        Me.LBL_Parita.Text = "Parità:"
        Me.LBL_Parita.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMB_COM
        '
        Me.CMB_COM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_COM.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CMB_COM.FormattingEnabled = True
        Me.CMB_COM.Location = New System.Drawing.Point(64, 54)
        Me.CMB_COM.Margin = New System.Windows.Forms.Padding(2)
        Me.CMB_COM.Name = "CMB_COM"
        Me.CMB_COM.Size = New System.Drawing.Size(84, 21)
        Me.CMB_COM.TabIndex = 0
        '
        'CMB_Velocita
        '
        Me.CMB_Velocita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Velocita.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CMB_Velocita.FormattingEnabled = True
        Me.CMB_Velocita.Location = New System.Drawing.Point(238, 54)
        Me.CMB_Velocita.Margin = New System.Windows.Forms.Padding(2)
        Me.CMB_Velocita.Name = "CMB_Velocita"
        Me.CMB_Velocita.Size = New System.Drawing.Size(84, 21)
        Me.CMB_Velocita.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.CMB_Velocita, "Velocità Default 38400 bps")
        '
        'LBL_Dati
        '
        Me.LBL_Dati.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LBL_Dati.Location = New System.Drawing.Point(5, 80)
        Me.LBL_Dati.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBL_Dati.Name = "LBL_Dati"
        Me.LBL_Dati.Size = New System.Drawing.Size(55, 16)
        Me.LBL_Dati.TabIndex = 2
        Me.LBL_Dati.Text = "bit Dati:"
        Me.LBL_Dati.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMB_Stop
        '
        Me.CMB_Stop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Stop.Enabled = False
        Me.CMB_Stop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CMB_Stop.FormattingEnabled = True
        Me.CMB_Stop.Location = New System.Drawing.Point(64, 103)
        Me.CMB_Stop.Margin = New System.Windows.Forms.Padding(2)
        Me.CMB_Stop.Name = "CMB_Stop"
        Me.CMB_Stop.Size = New System.Drawing.Size(84, 21)
        Me.CMB_Stop.TabIndex = 1
        '
        'LBL_Stop
        '
        Me.LBL_Stop.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LBL_Stop.Location = New System.Drawing.Point(5, 104)
        Me.LBL_Stop.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBL_Stop.Name = "LBL_Stop"
        Me.LBL_Stop.Size = New System.Drawing.Size(55, 16)
        Me.LBL_Stop.TabIndex = 2
        Me.LBL_Stop.Text = "bit Stop:"
        Me.LBL_Stop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMB_Dati
        '
        Me.CMB_Dati.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Dati.Enabled = False
        Me.CMB_Dati.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CMB_Dati.FormattingEnabled = True
        Me.CMB_Dati.Location = New System.Drawing.Point(64, 79)
        Me.CMB_Dati.Margin = New System.Windows.Forms.Padding(2)
        Me.CMB_Dati.Name = "CMB_Dati"
        Me.CMB_Dati.Size = New System.Drawing.Size(84, 21)
        Me.CMB_Dati.TabIndex = 1
        '
        'LBL_Velocita
        '
        Me.LBL_Velocita.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LBL_Velocita.Location = New System.Drawing.Point(178, 55)
        Me.LBL_Velocita.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBL_Velocita.Name = "LBL_Velocita"
        Me.LBL_Velocita.Size = New System.Drawing.Size(55, 16)
        Me.LBL_Velocita.TabIndex = 2
        Me.LBL_Velocita.Text = "Velocità:"
        Me.LBL_Velocita.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.CMB_Lingua)
        Me.TabPage3.Controls.Add(Me.LBL_Lingua_DESC)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(328, 154)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Lingua"
        '
        'CMB_Lingua
        '
        Me.CMB_Lingua.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Lingua.FormattingEnabled = True
        Me.CMB_Lingua.Location = New System.Drawing.Point(6, 44)
        Me.CMB_Lingua.Name = "CMB_Lingua"
        Me.CMB_Lingua.Size = New System.Drawing.Size(314, 21)
        Me.CMB_Lingua.Sorted = True
        Me.CMB_Lingua.TabIndex = 34
        '
        'LBL_Lingua_DESC
        '
        Me.LBL_Lingua_DESC.ForeColor = System.Drawing.Color.Black
        Me.LBL_Lingua_DESC.Location = New System.Drawing.Point(4, 5)
        Me.LBL_Lingua_DESC.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBL_Lingua_DESC.Name = "LBL_Lingua_DESC"
        Me.LBL_Lingua_DESC.Size = New System.Drawing.Size(316, 32)
        Me.LBL_Lingua_DESC.TabIndex = 33
        Me.LBL_Lingua_DESC.Text = "Seleziona la lingua da utilizzare come predefinita nel software di gestione."
        '
        'BT_Esci
        '
        Me.BT_Esci.Location = New System.Drawing.Point(272, 195)
        Me.BT_Esci.Margin = New System.Windows.Forms.Padding(2)
        Me.BT_Esci.Name = "BT_Esci"
        Me.BT_Esci.Size = New System.Drawing.Size(73, 28)
        Me.BT_Esci.TabIndex = 1
        Me.BT_Esci.Text = "Esci"
        Me.BT_Esci.UseVisualStyleBackColor = True
        '
        'BT_Salva
        '
        Me.BT_Salva.Location = New System.Drawing.Point(195, 195)
        Me.BT_Salva.Margin = New System.Windows.Forms.Padding(2)
        Me.BT_Salva.Name = "BT_Salva"
        Me.BT_Salva.Size = New System.Drawing.Size(73, 28)
        Me.BT_Salva.TabIndex = 2
        Me.BT_Salva.Text = "Applica"
        Me.BT_Salva.UseVisualStyleBackColor = True
        '
        'Frm_Impostazioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(356, 232)
        Me.Controls.Add(Me.BT_Salva)
        Me.Controls.Add(Me.BT_Esci)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.Name = "Frm_Impostazioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Impostazioni"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents BT_Esci As System.Windows.Forms.Button
    Friend WithEvents BT_Salva As System.Windows.Forms.Button
    Friend WithEvents LBL_Flusso As System.Windows.Forms.Label
    Friend WithEvents CMB_Flusso As System.Windows.Forms.ComboBox
    Friend WithEvents CMB_Parita As System.Windows.Forms.ComboBox
    Friend WithEvents LBL_Porta As System.Windows.Forms.Label
    Friend WithEvents LBL_Parita As System.Windows.Forms.Label
    Friend WithEvents CMB_COM As System.Windows.Forms.ComboBox
    Friend WithEvents CMB_Velocita As System.Windows.Forms.ComboBox
    Friend WithEvents LBL_Dati As System.Windows.Forms.Label
    Friend WithEvents CMB_Stop As System.Windows.Forms.ComboBox
    Friend WithEvents LBL_Stop As System.Windows.Forms.Label
    Friend WithEvents CMB_Dati As System.Windows.Forms.ComboBox
    Friend WithEvents LBL_Velocita As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents LBL_COM_DESC As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents LBL_Lingua_DESC As System.Windows.Forms.Label
    Friend WithEvents CMB_Lingua As System.Windows.Forms.ComboBox
End Class
