''' <summary>
''' Lavori 11-14: la scheda LANRODEX sulla porta seriale. Ogni prova stende il cavo virtuale (socat:
''' COM1 nella cartella di lavoro) con la scheda sostituta sull'altro capo, e l'evento seriale passa
''' per l'avviatore, come all'avvio del programma.
''' </summary>
Public Class Prove_Seriale
    Inherits Prova_Finestra

    ''' <summary>
    ''' Shared, so Avvio.Avvia_Pompa runs once for all tests in the class, even though each test
    ''' builds a new instance.
    ''' </summary>
    Private Shared Pompa_Avviata As Boolean
    ''' <summary>
    ''' Read before the constructor changes the working directory, so Dispose can put it back.
    ''' </summary>
    Private ReadOnly Cartella_Iniziale As String = Environment.CurrentDirectory
    Private ReadOnly Cavo As Process
    Private Scheda As Process

    Public Sub New()
        ' Moves the working directory to a temp folder so that the relative link names COM1 and
        ' SCHEDA are created there. It deletes leftover links, then has socat join two raw
        ' pseudo-terminals without echo.
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "FenriLia_Cavo")).FullName
        File.Delete("COM1")
        File.Delete("SCHEDA")
        Cavo = Process.Start("socat", "pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=SCHEDA")
        ' Process.Start returns at once, so the test waits for the SCHEDA link before anything
        ' opens COM1.
        Attendi(Function() File.Exists("SCHEDA"))
        If Not Pompa_Avviata Then Avvio.Avvia_Pompa()
        Pompa_Avviata = True
    End Sub

    ''' <summary>
    ''' Kills the board process first and then the cable, waiting for each to exit, and restores the
    ''' original directory last.
    ''' </summary>
    Public Overrides Sub Dispose()
        MyBase.Dispose()
        For Each Processo As Process In {Scheda, Cavo}
            Processo.Kill()
            Processo.WaitForExit()
        Next
        Environment.CurrentDirectory = Cartella_Iniziale
    End Sub

    ''' <summary>
    ''' Starts Scheda.exe under mono on the SCHEDA end with 82000 and the model code, then opens the
    ''' port from the menu. It returns only when playback is enabled and LANRODEX_Funzione is empty,
    ''' meaning no board operation is pending.
    ''' </summary>
    Private Function Connetti(Optional ByVal Modello As String = "11100") As Frm_Menu
        Scheda = Process.Start("mono", Path.Combine(Cartella, "Scheda.exe") & " SCHEDA 82000 " & Modello)
        Dim Menu = Avvia()
        Menu.ToolMenu_COM.PerformClick()
        Attendi(Function() Menu.BT_RiproduzioneLANRODEX_Riproduci.Enabled And LANRODEX_Funzione = "")
        Return Menu
    End Function

    <Fact>
    Public Sub Connetti_ResetStatoELog_Disconnetti()
        Dim Menu = Connetti()
        Assert.Equal("COM1 Aperta 9600bps", Menu.StatusBar_COM.Text)
        ' Connecting must write that pattern to the log exactly three times.
        Assert.Equal(3, Text.RegularExpressions.Regex.Matches(Menu.TXT_LOG.Text, "100010000000").Count)
        Assert.True(Menu.BT_LANRODEX_REC.Enabled And Menu.BT_LANRODEX_PLAY.Enabled And Menu.BT_TipoLANRODEX.Enabled)
        ' The board status line arrives later, so it is polled rather than asserted.
        Attendi(Function() Menu.TXT_LOG.Text.Contains("Status---> OK PU RDY 1") And Menu.StatusBar_LANRODEX.Text = "Nessuna operazione in corso")

        ' A second click on the same item closes the port, disables the board buttons and stops
        ' the status timer.
        Menu.ToolMenu_COM.PerformClick()
        Assert.Equal("COM1 Chiusa", Menu.StatusBar_COM.Text)
        Assert.False(Menu.SerialPort1.IsOpen Or Menu.BT_LANRODEX_REC.Enabled Or Menu.Timer_StatoLANRODEX.Enabled)
    End Sub

    <Fact>
    Public Sub Richiedi_SelezionaIlModelloDellaScheda()
        ' With code 11101, the board query must select LANRODEX17210, show 1679 locations and
        ' persist model index 8.
        Dim Menu = Connetti("11101")
        Menu.BT_TipoLANRODEX.PerformClick()
        Attendi(Function() Menu.CMB_TipoLANRODEX.Text = "LANRODEX17210")
        Assert.Equal({"1679", "8"}, {Menu.LBL_Tipo_MaxLoc_Testo.Text, Leggi_INI(Percorso_Config_INI(), "LANRODEX", "Modello", "")})
    End Sub

    <Fact>
    Public Sub Registrazione_RegistraLeTracceSpuntateUnaDopoLAltra()
        Scrivi_Traccia(1, "Lunga", Crea_WAV("Lunga", 100), "00:01:40", 50)
        Scrivi_Traccia(2, "Uno", Crea_WAV("Uno", 1), "00:00:01", 50)
        Scrivi_Traccia(3, "Due", Crea_WAV("Due", 2), "00:00:02", 50)
        Dim Menu = Connetti()
        ' 100 secondi chiedono 780 locazioni: il modello LANRODEX1790 ne ha 719.
        Rispondi(OK)
        Menu.BT_LANRODEX_REC.PerformClick()
        Assert.Equal("Errore...", Titoli.Single())
        Menu.LIST_RiproduzioneLANRODEX.Items(0).Checked = False

        ' Suonate sul PC con la porta aperta: alla fine tornano anche i tasti della scheda.
        Dim Tasti_Alla_Fine As Boolean
        ' The last text change of the play button happens when playback ends, so the value kept is
        ' the REC state at that moment.
        AddHandler Menu.BT_RiproduzioneLANRODEX_Riproduci.TextChanged, Sub() Tasti_Alla_Fine = Menu.BT_LANRODEX_REC.Enabled
        Menu.BT_RiproduzioneLANRODEX_Riproduci.PerformClick()
        Attendi(Function() Not Menu.Timer_Play.Enabled And LANRODEX_Funzione = "")
        Assert.True(Tasti_Alla_Fine)

        Menu.BT_LANRODEX_REC.PerformClick()
        ' The counter covers only the two checked tracks; the later waits get a longer limit
        ' because recording takes time.
        Attendi(Function() Menu.StatusBar_Traccia.Text.StartsWith("Traccia 1/2") And Menu.StatusBar_LANRODEX.Text = "Registrazione in corso")
        Attendi(Function() Menu.StatusBar_Traccia.Text.StartsWith("Traccia 2/2"), 20)
        Attendi(Function() Menu.BT_RiproduzioneLANRODEX_Riproduci.Text = "Riproduci Tracce Selezionate" And Not Menu.Timer_Rec.Enabled, 20)

        ' Each recorded range is written back to Da and A and shown in columns 5 and 6. Track 3
        ' starts at 25, right after track 2 ends at 24.
        Assert.Equal({"16", "24", "25", "41"}, {"Track_2", "Track_3"}.SelectMany(
                     Function(T) {Leggi_INI(Percorso_Tracce_INI(), T, "Da", ""), Leggi_INI(Percorso_Tracce_INI(), T, "A", "")}))
        Assert.Equal({"16", "24", "25", "41"}, Menu.LIST_RiproduzioneLANRODEX.Items.Cast(Of ListViewItem).Skip(1).SelectMany(
                     Function(Riga) {Riga.SubItems(5).Text, Riga.SubItems(6).Text}))
        ' One ready status per recorded track, two in all.
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Menu.TXT_LOG.Text, "OK PU RDY 1001").Count)
        Assert.True(Menu.BT_LANRODEX_REC.Enabled And Menu.LIST_RiproduzioneLANRODEX.Enabled)

        ' Stop Operazione a registrazione in corso la ferma tutta.
        Menu.BT_LANRODEX_REC.PerformClick()
        ' Waits until recording has really started, so Stop hits a running recording.
        Attendi(Function() Menu.Timer_Rec.Enabled)
        Menu.BT_LANRODEX_STOP.PerformClick()
        ' Stop must turn the recording timer off before the click returns.
        Assert.False(Menu.Timer_Rec.Enabled)
    End Sub

    <Fact>
    Public Sub RiproduzioneDaA_Avviso_RiproduciTutto_Elimina_Stop()
        Dim Menu = Connetti()
        ' An empty or non-numeric Da must each give an error box.
        For Each Da As String In {"", "x"}
            Menu.TXT_DA.Text = Da
            Menu.TXT_A.Text = "24"
            Rispondi(OK)
            Menu.BT_LANRODEX_PLAY_DA_A.PerformClick()
        Next
        Assert.Equal({"Errore...", "Errore..."}, Titoli)

        Menu.TXT_DA.Text = "16"
        Menu.BT_LANRODEX_PLAY_DA_A.PerformClick()
        ' With 16 to 24, the log must show the end address and the board status. Play stays
        ' disabled while the range plays, then comes back.
        Attendi(Function() Menu.TXT_LOG.Text.Contains("endAddr:24") And Menu.TXT_LOG.Text.Contains("Status---> OK PU RDY 101"))
        Assert.False(Menu.BT_LANRODEX_PLAY.Enabled)
        Attendi(Function() Menu.BT_LANRODEX_PLAY.Enabled)

        Menu.BT_LANRODEX_PLAY.PerformClick()
        Attendi(Function() Menu.TXT_LOG.Text.Contains("Status---> OK PU Not_RDY 100"))
        ' Playing everything disables both Play and REC until Stop or the end of playback.
        Assert.False(Menu.BT_LANRODEX_PLAY.Enabled Or Menu.BT_LANRODEX_REC.Enabled)
        Menu.BT_LANRODEX_STOP.PerformClick()
        Attendi(Function() Menu.BT_LANRODEX_PLAY.Enabled And Menu.BT_LANRODEX_REC.Enabled And LANRODEX_Funzione = "")
        ' Senza Stop i tasti tornano quando la scheda ha finito di riprodurre.
        Menu.BT_LANRODEX_PLAY.PerformClick()
        Attendi(Function() Not Menu.BT_LANRODEX_PLAY.Enabled)
        Attendi(Function() Menu.BT_LANRODEX_PLAY.Enabled And Menu.BT_RiproduzioneLANRODEX_Riproduci.Enabled)

        Rispondi(Sì)
        Menu.BT_LANRODEX_ELIMINA.PerformClick()
        ' Right after the confirmed erase, the pending function is E and the last box title is
        ' Eliminazione...; the flag clears when the board finishes.
        Assert.Equal({"E", "Eliminazione..."}, {LANRODEX_Funzione, Titoli.Last()})
        Attendi(Function() LANRODEX_Funzione = "")
    End Sub

End Class
