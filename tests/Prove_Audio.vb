''' <summary>Lavori 6-10: le tracce sul PC, suonate attraverso MCI.</summary>
Public Class Prove_Audio
    Inherits Prova_Finestra

    Private Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer

    ''' <summary>
    ''' Queues the file-dialog answer before clicking, because the click blocks until the open
    ''' dialog closes. The reply timer fires inside that dialog's message loop. Returns the same
    ''' form so calls can be chained.
    ''' </summary>
    Private Function Sfoglia(ByVal Menu As Frm_Menu, ByVal Wav As String) As Frm_Menu
        Rispondi(Scegli(Menu.OpenFileDialog1, Wav))
        Menu.BT_Messaggi_Sfoglia.PerformClick()
        Return Menu
    End Function

    <Fact>
    Public Sub Sfoglia_MostraPercorsoEDurataEAbilitaPlayEAggiungi()
        ' Crea_WAV writes 8000 one-byte samples per second, so 3 seconds gives 24000 data bytes,
        ' which the form shows as 00:00:03.
        Dim Wav As String = Crea_WAV("Tre", 3)
        Dim Menu = Sfoglia(Avvia(), Wav)
        Assert.Equal({Wav, "Durata Traccia Audio: 00:00:03"}, {Menu.TXT_Messaggi_Percorso.Text, Menu.LBL_Messaggi_DurataTraccia.Text})
        Assert.True(Menu.BT_Messaggi_Play.Enabled And Menu.BT_Messaggi_Aggiungi.Enabled)
    End Sub

    <Fact>
    Public Sub Anteprima_PlayPausaStopVolumeEFileMancante()
        Dim Wav As String = Crea_WAV("Due", 2)
        Dim Menu = Sfoglia(Avvia(), Wav)
        Menu.BT_Messaggi_Play.PerformClick()
        ' The status line must reach one second of two while playing before the button is expected
        ' to offer "Pausa".
        Attendi(Function() Menu.StatusBar_Info.Text = "00:00:01 / 00:00:02 (playing)")
        Assert.Equal("Pausa", Menu.BT_Messaggi_Play.Text)

        ' Calls OnScroll through reflection to raise the Scroll event as a user drag would.
        ' Setting Value alone does not raise that event.
        GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(
            Menu.Scroll_Volume, {New ScrollEventArgs(ScrollEventType.ThumbPosition, 250)})
        ' MCI writes its reply into this preallocated buffer. The remaining padding spaces and
        ' null characters are trimmed before comparing.
        Dim Volume As String = Space(128)
        mciSendString("status FileAudio volume", Volume, 128, 0)
        ' The bar runs inverted: value 250 shows 75% and sets MCI volume 750, just as value 600
        ' pairs with 40% in the last test.
        Assert.Equal({"75%", "750"}, {Menu.LBL_Volume.Text, Volume.Trim().Trim(vbNullChar)})

        Menu.BT_Messaggi_Play.PerformClick()
        Attendi(Function() Menu.StatusBar_Info.Text.EndsWith("(paused)") And Menu.BT_Messaggi_Play.Text = "Play")
        Menu.BT_Messaggi_Play.PerformClick()
        Attendi(Function() Menu.StatusBar_Info.Text.EndsWith("(playing)"))
        Menu.BT_Messaggi_Stop.PerformClick()
        Attendi(Function() Menu.StatusBar_Info.Text = "00:00:00 / 00:00:00 (stopped)")

        File.Delete(Wav)
        ' Titoli's first entry is the open dialog from Sfoglia, so Skip(1) checks that exactly one
        ' more modal box, the missing-file error, appeared.
        Rispondi(OK)
        Menu.BT_Messaggi_Play.PerformClick()
        Assert.Single(Titoli.Skip(1))
        Assert.False(Menu.BT_Messaggi_Play.Enabled)
    End Sub

    <Fact>
    Public Sub Aggiungi_ScriveLaTracciaOMostraErrore_AzzeraPulisce()
        Dim Wav As String = Crea_WAV("Due", 2)
        Dim Menu = Sfoglia(Avvia(), Wav)
        Menu.CHK_Messaggi_Automatico.Checked = False
        Menu.TXT_Messaggi_Descrizione.Text = "Saluto"
        Menu.TXT_Messaggi_Da.Text = "5"
        Menu.TXT_Messaggi_A.Text = "40"
        ' With manual locations, Da 5 is rejected with "Errore..." and nothing is written, while
        ' Da 16 with the same A is accepted below.
        Rispondi(OK)
        Menu.BT_Messaggi_Aggiungi.PerformClick()
        Assert.Equal("Errore...", Titoli.Last())
        Assert.False(File.Exists(Percorso_Tracce_INI()))

        ' Il numero 3 in una lista vuota, aggiunto mentre l'anteprima suona.
        Menu.TXT_Messaggi_Da.Text = "16"
        Menu.CMB_Messaggi_Numero.Text = "3"
        Menu.BT_Messaggi_Play.PerformClick()
        Attendi(Function() Menu.StatusBar_Info.Text.EndsWith("(playing)"))
        ' Yes answers the confirmation box. Scrivi_INI appends each missing section at the end, so
        ' [Tracce] comes first because the form wrote it before [Track_3].
        Rispondi(Sì)
        Menu.BT_Messaggi_Aggiungi.PerformClick()
        Assert.Equal({"[Tracce]", "Numero=3", "[Track_3]", "Descrizione=Saluto", "Percorso=" & Wav, "Durata=00:00:02",
                      "Selezionato=False", "Automatico=False", "Da=16", "A=40", "Volume=50"}, File.ReadAllLines(Percorso_Tracce_INI()))
        Assert.Equal("Saluto", Menu.LIST_RiproduzioneLANRODEX.Items(0).SubItems(1).Text)
        ' Adding a track stops the running preview and clears the chosen path.
        Assert.Equal({"", "00:00:00 / 00:00:00 (stopped)"}, {Menu.TXT_Messaggi_Percorso.Text, Menu.StatusBar_Info.Text})

        ' Un file spostato dopo averlo scelto tiene la durata mostrata.
        Dim Spostato As String = Crea_WAV("Spostato", 2)
        Sfoglia(Menu, Spostato).TXT_Messaggi_Descrizione.Text = "Spostato"
        File.Delete(Spostato)
        Menu.CMB_Messaggi_Numero.Text = "1"
        Rispondi(Sì)
        ' The saved duration comes from the value shown when the file was chosen, not from the
        ' file, which no longer exists.
        Menu.BT_Messaggi_Aggiungi.PerformClick()
        Assert.Equal("00:00:02", Leggi_INI(Percorso_Tracce_INI(), "Track_1", "Durata", ""))

        Sfoglia(Menu, Wav).TXT_Messaggi_Descrizione.Text = "Altro"
        ' Azzera resets the editor fields and disables Aggiungi until a new file is chosen.
        Menu.BT_Messaggi_Azzera.PerformClick()
        Assert.Equal({"", "", "Durata Traccia Audio: 00:00:00"}, {Menu.TXT_Messaggi_Descrizione.Text, Menu.TXT_Messaggi_Percorso.Text, Menu.LBL_Messaggi_DurataTraccia.Text})
        Assert.False(Menu.BT_Messaggi_Aggiungi.Enabled)
    End Sub

    <Fact>
    Public Sub Lista_SelezioneSpuntaEliminaEControllaPercorso()
        Dim Wav As String = Crea_WAV("Uno", 1)
        ' Each helper track is written already checked. A missing file path should colour its row
        ' orange, and an existing one light green.
        Scrivi_Traccia(1, "Presente", Wav, "00:00:01", 80)
        Scrivi_Traccia(2, "Mancante", "/manca.wav", "00:00:04", 40)
        Dim Menu = Avvia()
        Dim Righe = Menu.LIST_RiproduzioneLANRODEX.Items
        Assert.Equal({Color.LightGreen, Color.Orange}, {Righe(0).BackColor, Righe(1).BackColor})

        ' Selecting a row copies its number, description, path, duration and volume into the
        ' editor fields.
        Righe(0).Selected = True
        Assert.Equal({"1", "Presente", Wav, "Durata Traccia Audio: 00:00:01", "80%"},
                     {Menu.CMB_Messaggi_Numero.Text, Menu.TXT_Messaggi_Descrizione.Text, Menu.TXT_Messaggi_Percorso.Text,
                      Menu.LBL_Messaggi_DurataTraccia.Text, Menu.LBL_Messaggi_VolumeVAL.Text})
        Assert.True(Menu.BT_Messaggi_Play.Enabled)

        Righe(0).Checked = False
        Assert.Equal("False", Leggi_INI(Percorso_Tracce_INI(), "Track_1", "Selezionato", ""))
        Righe(1).Checked = False
        ' With no row checked, both Elimina and Riproduci are disabled. Checking any row enables
        ' them again.
        Assert.False(Menu.BT_RiproduzioneLANRODEX_Elimina.Enabled Or Menu.BT_RiproduzioneLANRODEX_Riproduci.Enabled)
        Righe(1).Checked = True
        Assert.Equal("True", Leggi_INI(Percorso_Tracce_INI(), "Track_2", "Selezionato", ""))
        Assert.True(Menu.BT_RiproduzioneLANRODEX_Elimina.Enabled And Menu.BT_RiproduzioneLANRODEX_Riproduci.Enabled)

        File.Delete(Wav)
        ' Controllo re-tests every path, so the track whose WAV was just deleted turns orange.
        Menu.BT_RiproduzioneLANRODEX_Controllo.PerformClick()
        Assert.Equal(Color.Orange, Righe(0).BackColor)

        Rispondi(Sì)
        Menu.BT_RiproduzioneLANRODEX_Elimina.PerformClick()
        Assert.Equal("Presente", Righe.Cast(Of ListViewItem).Single().SubItems(1).Text)
        ' Only the checked track 2 is removed. Reading Percorso gives "" rather than the default
        ' "?", so the key stays in the file with an empty value.
        Assert.Equal("", Leggi_INI(Percorso_Tracce_INI(), "Track_2", "Percorso", "?"))
    End Sub

    <Fact>
    Public Sub RiproduciTracce_SuonaLeSpuntateInOrdine_PausaEStop()
        Scrivi_Traccia(1, "Prima", Crea_WAV("Uno", 1), "00:00:01", 80)
        Scrivi_Traccia(2, "Seconda", Crea_WAV("Due", 2), "00:00:02", 40)
        Dim Menu = Sfoglia(Avvia(), Crea_WAV("Tre", 3))
        Menu.BT_RiproduzioneLANRODEX_Riproduci.PerformClick()
        ' Checked tracks play in list order, each at its own stored volume, and the list stays
        ' disabled throughout.
        Attendi(Function() Menu.StatusBar_Traccia.Text.StartsWith("Traccia 1/2 in riproduzione (") And Menu.LBL_Volume.Text = "80%")
        Assert.False(Menu.LIST_RiproduzioneLANRODEX.Enabled)
        Attendi(Function() Menu.StatusBar_Traccia.Text.StartsWith("Traccia 2/2 in riproduzione (") And Menu.LBL_Volume.Text = "40%")
        Assert.Equal(600, Menu.Scroll_Volume.Value)
        ' After the last track, the button text and the track status are restored, and the list
        ' and Sfoglia are enabled again.
        Attendi(Function() Menu.BT_RiproduzioneLANRODEX_Riproduci.Text = "Riproduci Tracce Selezionate" And Menu.StatusBar_Traccia.Text = "")
        Assert.True(Menu.LIST_RiproduzioneLANRODEX.Enabled And Menu.BT_Messaggi_Sfoglia.Enabled)

        Menu.BT_RiproduzioneLANRODEX_Riproduci.PerformClick()
        Attendi(Function() Menu.StatusBar_Traccia.Text.StartsWith("Traccia 1/2"))
        ' A second click on Riproduci during playback pauses it instead of restarting.
        Menu.BT_RiproduzioneLANRODEX_Riproduci.PerformClick()
        Attendi(Function() Menu.StatusBar_Info.Text.EndsWith("(paused)"))
        Menu.BT_RiproduzioneLANRODEX_Stop.PerformClick()
        ' Stop resets the button text, clears the track status, shows volume 0% and leaves
        ' Timer_Play stopped.
        Assert.Equal({"Riproduci Tracce Selezionate", "", "0%"}, {Menu.BT_RiproduzioneLANRODEX_Riproduci.Text, Menu.StatusBar_Traccia.Text, Menu.LBL_Volume.Text})
        Assert.True(Menu.LIST_RiproduzioneLANRODEX.Enabled And Not Menu.Timer_Play.Enabled)
    End Sub

End Class
