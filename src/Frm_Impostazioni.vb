''' <summary>
''' Shows the serial-port and language settings, lets the user change them and saves the result to
''' INI files. On load, Inizializza fills the combo boxes with fixed choices and preselects the
''' values held in shared variables, then Aggiorna_Lingua sets the captions from the current
''' language strings. Saving copies the selections back into those shared variables and writes each
''' one to an INI file.
''' </summary>
Public Class Frm_Impostazioni
    Private Sub Frm_Impostazioni_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is never cancelled here, so closing without saving simply discards any unsaved
        ' selections.
        e.Cancel = False
    End Sub
    Private Sub Frm_Impostazioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inizializza()
        Aggiorna_Lingua()
    End Sub
    Private Sub BT_Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Esci.Click
        Me.Close()
    End Sub
    Private Sub Inizializza()
        Dim X As Integer
        ' Lingue_Disponibili is split on commas, so a value like "A,B" gives two entries in the
        ' language list.
        Dim Lingue() As String = Split(Lingue_Disponibili, ",")
        Dim MaxItem As Integer = Lingue.Length
        CMB_COM.Items.Clear()
        CMB_Dati.Items.Clear()
        CMB_Flusso.Items.Clear()
        CMB_Parita.Items.Clear()
        CMB_Stop.Items.Clear()
        CMB_Velocita.Items.Clear()
        ' Offers the port names COM1 through COM255.
        For X = 1 To 255
            CMB_COM.Items.Add("COM" & X)
        Next
        ' Data bits are added as the integers 4 to 8.
        For X = 4 To 8
            CMB_Dati.Items.Add(X)
        Next
        CMB_Flusso.Items.Add("Nessuno")
        CMB_Flusso.Items.Add("Hardware")
        CMB_Parita.Items.Add("Pari")
        CMB_Parita.Items.Add("Dispari")
        CMB_Parita.Items.Add("Nussuna")
        CMB_Stop.Items.Add("1")
        CMB_Stop.Items.Add("1.5")
        CMB_Stop.Items.Add("2")
        CMB_Velocita.Items.Add("2400")
        CMB_Velocita.Items.Add("4800")
        CMB_Velocita.Items.Add("9600")
        CMB_Velocita.Items.Add("14400")
        CMB_Velocita.Items.Add("19200")
        CMB_Velocita.Items.Add("38400")
        CMB_Velocita.Items.Add("57600")
        CMB_Velocita.Items.Add("115200")
        ' These lines preselect the saved configuration, so the form opens showing the current
        ' values.
        CMB_COM.Text = COM_PORTA
        CMB_Dati.Text = COM_DATABIT
        CMB_Velocita.Text = COM_BAUD
        CMB_Stop.Text = COM_STOPBIT
        CMB_Lingua.Items.Clear()
        For X = 0 To MaxItem - 1
            CMB_Lingua.Items.Add(Lingue(X))
        Next
        CMB_Lingua.Text = Lingua
    End Sub
    Private Sub BT_Salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Salva.Click
        ' A failed write stops at that key, so earlier keys stay written, and the error is shown.
        On Error GoTo Errore
        ' The shared variables are updated before any write, so they hold the new values even if a
        ' later write fails.
        COM_PORTA = CMB_COM.Text
        COM_BAUD = CMB_Velocita.Text
        COM_DATABIT = CMB_Dati.Text
        COM_STOPBIT = CMB_Stop.Text
        Lingua = CMB_Lingua.Text
        Call Scrivi_INI(PERCORSO_INI, "COM", "Porta", COM_PORTA)
        Call Scrivi_INI(PERCORSO_INI, "COM", "Baudrate", COM_BAUD)
        Call Scrivi_INI(PERCORSO_INI, "COM", "Data bit", COM_DATABIT)
        Call Scrivi_INI(PERCORSO_INI, "COM", "Stop bit", COM_STOPBIT)
        ' The language is written to its own file, separate from the COM keys.
        Call Scrivi_INI(PERCORSO_CONFIG_LINGUA, "Lingua", "Sistema", Lingua)
        Exit Sub
Errore:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Errore...")
    End Sub
    Private Sub Aggiorna_Lingua()
        ' Every caption comes from a shared string for the current language.
        TabPage1.Text = STRUMENTI_TAB1_TESTO
        TabPage3.Text = STRUMENTI_TAB3_TESTO
        LBL_COM_DESC.Text = STRUMENTI_LBL_COM_DESC_TESTO
        LBL_Lingua_DESC.Text = STRUMENTI_LBL_LINGUA_DESC_TESTO
        LBL_Porta.Text = STRUMENTI_LBL_PORTA_TESTO
        LBL_Dati.Text = STRUMENTI_LBL_DATI_TESTO
        LBL_Stop.Text = STRUMENTI_LBL_STOP_TESTO
        LBL_Velocita.Text = STRUMENTI_LBL_VELOCITA_TESTO
        LBL_Parita.Text = STRUMENTI_LBL_PARITA_TESTO
        LBL_Flusso.Text = STRUMENTI_LBL_FLUSSO_TESTO
        BT_Esci.Text = STRUMENTI_BT_ESCI_TESTO
        BT_Salva.Text = STRUMENTI_BT_SALVA_TESTO
        Me.Text = STRUMENTI_FRM_TESTO
    End Sub
End Class
