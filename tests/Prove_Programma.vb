''' <summary>Lavori 1-5: avvio, modello e oscillatore, impostazioni, informazioni, menu File.</summary>
Public Class Prove_Programma
    Inherits Prova_Finestra

    <Fact>
    Public Sub Avvio_MostraTestiConfigurazioneDatiChipELista()
        ' Numero=2 but only a Track_2 section: the list must show exactly one row, numbered 2, and
        ' its wav path does not exist.
        File.WriteAllLines(Percorso_Tracce_INI(), {"[Tracce]", "Numero=2", "[Track_2]", "Descrizione=Benvenuto", "Percorso=/manca.wav",
                                                  "Durata=00:00:05", "Selezionato=False", "Automatico=True", "Da=", "A=", "Volume=50"})
        Dim Menu = Avvia()
        Assert.Equal({"&File", "Chiusa"}, {Menu.MENU_File.Text, FRM_MENU_LBL_COM_CLOSE})
        ' Serial settings expected right after startup: port, baud rate, data bits and stop bits.
        Assert.Equal({"COM1", "9600", "8", "1"}, {COM_PORTA, COM_BAUD, COM_DATABIT, COM_STOPBIT})
        ' The model and oscillator combos start on LANRODEX1790 and 82000 ohm, and the three
        ' labels show the locations, frequency and seconds that this pair gives.
        Assert.Equal({"LANRODEX1790", "82000 ohm", "719", "7.804 kHz", "92"},
                     {Menu.CMB_TipoLANRODEX.Text, Menu.CMB_Tipo_ROSC.Text, Menu.LBL_Tipo_MaxLoc_Testo.Text,
                      Menu.LBL_Tipo_Frequenza_Testo.Text, Menu.LBL_Tipo_SecMax_Testo.Text})
        Dim Riga = Menu.LIST_RiproduzioneLANRODEX.Items.Cast(Of ListViewItem).Single()
        ' Column order: number, description, path, duration, Automatico, Da, A, then volume with a
        ' percent sign; Selezionato=False appears in no column.
        Assert.Equal({"2", "Benvenuto", "/manca.wav", "00:00:05", "True", "", "", "50%"},
                     Riga.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(S) S.Text))
        Assert.Equal(Color.Orange, Riga.BackColor)
    End Sub

    <Fact>
    Public Sub ModelloEOscillatore_MostranoDatiEScrivonoConfig()
        Dim Menu = Avvia()
        ' Setting SelectedIndex alone must refresh the labels and persist both indexes under
        ' [LANRODEX]; no other action is taken.
        Menu.CMB_TipoLANRODEX.SelectedIndex = 9
        Menu.CMB_Tipo_ROSC.SelectedIndex = 6
        Assert.Equal({"1919", "4.266 kHz", "450"}, {Menu.LBL_Tipo_MaxLoc_Testo.Text, Menu.LBL_Tipo_Frequenza_Testo.Text, Menu.LBL_Tipo_SecMax_Testo.Text})
        Assert.Equal({"9", "6"}, {Leggi_INI(Percorso_Config_INI(), "LANRODEX", "Modello", ""), Leggi_INI(Percorso_Config_INI(), "LANRODEX", "ROsc", "")})
    End Sub

    <Fact>
    Public Sub Impostazioni_MostraESalvaPortaELinguaERicaricaEtichette()
        ' The English file defines only the Esci label under FRM_MENU, so seeing E&xit later
        ' proves the menu reloaded from that language.
        Scrivi_INI(Percorso_Lingua_Config_INI(), "Lingua", "Disponibili", "English,Italian")
        Scrivi_INI(Percorso_SFW_Directory() & "English.ini", "FRM_MENU", "Esci", "E&xit")
        Dim Menu = Avvia()
        Dim Mostrati As String = ""
        ' The handler is registered before the click that opens the settings window. It records
        ' what the window shows before any edit, then changes port, speed and language, saves and
        ' exits.
        Rispondi(Sub(Finestra)
                     Dim Impostazioni = DirectCast(Finestra, Frm_Impostazioni)
                     With Impostazioni
                         Mostrati = .CMB_COM.Text & " " & .CMB_Velocita.Text & " " & .CMB_Dati.Text & " " & .CMB_Stop.Text & " " & .CMB_Lingua.Text
                         .CMB_COM.Text = "COM3"
                         .CMB_Velocita.Text = "19200"
                         .CMB_Lingua.Text = "English"
                         .BT_Salva.PerformClick()
                         .BT_Esci.PerformClick()
                     End With
                 End Sub)
        Menu.ToolMenu_Impostazioni.PerformClick()
        ' The window must first show the startup serial values, with Italian as the current
        ' language.
        Assert.Equal("COM1 9600 8 1 Italian", Mostrati)
        ' Port and speed go to the configuration file, but the language goes to the separate
        ' language configuration file.
        Assert.Equal({"COM3", "19200", "English"}, {Leggi_INI(Percorso_Config_INI(), "COM", "Porta", ""),
                     Leggi_INI(Percorso_Config_INI(), "COM", "Baudrate", ""), Leggi_INI(Percorso_Lingua_Config_INI(), "Lingua", "Sistema", "")})
        ' After saving, the main menu labels are already in the new language, with no restart.
        Assert.Equal("E&xit", Menu.MENU_File_Esci.Text)
        ' Exit must leave no settings window open.
        Assert.Empty(Application.OpenForms.OfType(Of Frm_Impostazioni))
    End Sub

    <Fact>
    Public Sub Informazioni_MostraProdottoVersioneCopyrightSocieta()
        Dim Menu = Avvia()
        Dim Testi As String() = Nothing
        Rispondi(Sub(Finestra)
                     With DirectCast(Finestra, Frm_About)
                         ' Texts are captured before OK is clicked, because the click closes the
                         ' window.
                         Testi = {.Text, .LBL_Nome.Text, .LBL_Versione.Text, .LBL_Copyright.Text, .LBL_Societa.Text, .BT_OK.Text}
                         .BT_OK.PerformClick()
                     End With
                 End Sub)
        Menu.ToolMenu_Info.PerformClick()
        Assert.Equal({"Informazioni su LANRODEX Programmer", "Nome Prodotto: LANRODEX Programmer", "Versione: 1.0.0.0",
                      "Copyright: Copyright © FenriLia", "Società: FenriLia", "Ok"}, Testi)
        Assert.Empty(Application.OpenForms.OfType(Of Frm_About))
    End Sub

    <Fact>
    Public Sub MenuFile_ApriSalvaNuovoEsci()
        Dim Altro As String = Path.Combine(Path.GetTempPath(), "FenriLia_Altro.ini")
        Dim Copia As String = Path.Combine(Path.GetTempPath(), "FenriLia_Copia.ini")
        File.Delete(Copia)
        File.WriteAllLines(Altro, {"[Tracce]", "Numero=1", "[Track_1]", "Descrizione=Uno", "Percorso=/manca.wav", "Durata=00:00:02"})
        Dim Menu = Avvia()

        ' Opening must copy the chosen file over the track list file unchanged and reload the list
        ' from it.
        Rispondi(Scegli(Menu.OpenFileDialog1, Altro))
        Menu.MENU_File_Apri.PerformClick()
        Assert.Equal(File.ReadAllText(Altro), File.ReadAllText(Percorso_Tracce_INI()))
        Assert.Equal("Uno", Menu.LIST_RiproduzioneLANRODEX.Items(0).SubItems(1).Text)

        ' Saving must write the current track list file to the chosen path unchanged.
        Rispondi(Scegli(Menu.SaveFile, Copia))
        Menu.MENU_File_Salva.PerformClick()
        Assert.Equal(File.ReadAllText(Altro), File.ReadAllText(Copia))

        ' New asks for confirmation. Answered Sì, it deletes the track list file and empties the
        ' list.
        Rispondi(Sì)
        Menu.MENU_File_Nuovo.PerformClick()
        Assert.False(File.Exists(Percorso_Tracce_INI()))
        Assert.Empty(Menu.LIST_RiproduzioneLANRODEX.Items)

        ' Exit must dispose the main form.
        Menu.MENU_File_Esci.PerformClick()
        Assert.True(Menu.IsDisposed)
    End Sub

End Class
