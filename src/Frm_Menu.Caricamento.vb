Option Strict On 'DI base l'obbliga ad assegnare a ogni variabile un valore specifico

Imports System.IO.Ports 'Gestisce le porte seriali
Imports System.IO  'Gestisce File, Cartelle , directory ecc..

Partial Public Class Frm_Menu

    Private Sub Frm_Menu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Leggi_File_Lingua() 'Carica il file di Lingua
        ' The path is assigned before Leggi_Configurazione so the configuration is read from it.
        Variabili.PERCORSO_INI = Percorso_Config_INI()
        Leggi_Configurazione() ''carica il file config.ini
        ' Labels are filled only after Leggi_File_Lingua, because their texts come from the loaded
        ' language strings.
        Aggiorna_Form_Etichette() 'Etichette del programma

        ' Aggiorna_Form runs after the configuration is read, because it selects the LANRODEX_ROSC and
        ' LANRODEX_TIPO indexes.
        Aggiorna_Form()
        Aggiorna_Form_COM()

        TXT_Messaggi_Percorso.Text = Traccia

    End Sub


    Private Sub Aggiorna_Form_Etichette()

        MENU_File.Text = FRM_MENU_FILE_TESTO
        MENU_File_Esci.Text = FRM_MENU_FILE_ESCI_TESTO
        MENU_File_Apri.Text = FRM_MENU_FILE_APRI_TESTO
        MENU_File_Nuovo.Text = FRM_MENU_FILE_NUOVO_TESTO
        MENU_File_Salva.Text = FRM_MENU_FILE_SALVA_TESTO

        MENU_Strumenti.Text = FRM_MENU_STRUMENTI_TESTO
        MENU_Strumenti_Impostazioni.Text = FRM_MENU_STRUMENTI_IMPOSTAZIONI_TESTO

        MENU_Informazioni.Text = FRM_MENU_INFO_TESTO

        GRP_Tipo_LANRODEX.Text = FRM_MENU_GRP_TIPO_LANRODEX
        LBL_TipoLANRODEX.Text = FRM_MENU_LBL_TIPO_LANRODEX
        LBL_Tipo_NumMex.Text = FRM_MENU_LBL_TIPO_NUMMEX
        LBL_Tipo_MaxLoc.Text = FRM_MENU_LBL_TIPO_MAXLOC
        LBL_Tipo_SecMax.Text = FRM_MENU_LBL_TIPO_SECMAX
        LBL_Tipo_Frequenza.Text = FRM_MENU_LBL_TIPO_FREQUENZA

        GRP_Volume.Text = FRM_MENU_GRP_VOLUME

        GRP_Messaggi.Text = FRM_MENU_GRP_MESSAGGI
        LBL_Messaggi_Descrizione.Text = FRM_MENU_LBL_MESSAGGI_DESCRIZIONE
        LBL_Messaggi_Traccia.Text = FRM_MENU_LBL_MESSAGGI_TRACCIA
        ' No track is chosen at startup, so the duration starts at zero.
        LBL_Messaggi_DurataTraccia.Text = FRM_MENU_LBL_MESSAGGI_DURATATRACCIA + " 00:00:00"
        LBL_Messaggi_Da.Text = FRM_MENU_LBL_MESSAGGI_DA
        LBL_Messaggi_A.Text = FRM_MENU_LBL_MESSAGGI_A
        LBL_Messaggi_Volume.Text = FRM_MENU_LBL_MESSAGGI_VOLUME
        BT_Messaggi_Sfoglia.Text = FRM_MENU_BT_MESSAGGI_SFOGLIA
        BT_Messaggi_Play.Text = FRM_MENU_BT_MESSAGGI_PLAY
        BT_Messaggi_Stop.Text = FRM_MENU_BT_MESSAGGI_STOP
        BT_Messaggi_Azzera.Text = FRM_MENU_BT_MESSAGGI_AZZERA
        BT_Messaggi_Aggiungi.Text = FRM_MENU_BT_MESSAGGI_AGGIUNGI
        CHK_Messaggi_Automatico.Text = FRM_MENU_CHK_MESSAGGI_AUTOMATICO

        GRP_RiproduzioneLANRODEX.Text = FRM_MENU_GRP_RIPRODUZIONEISD
        LBL_RiproduzioneLANRODEX.Text = FRM_MENU_LBL_RIPRODUZIONEISD
        LBL_RiproduzioneLANRODEX_TracciaOK.Text = FRM_MENU_LBL_RIPRODUZIONEISD_TRACCIAOK
        LBL_RiproduzioneLANRODEX_TracciaKO.Text = FRM_MENU_LBL_RIPRODUZIONEISD_TRACCIAKO
        LIST_RiproduzioneLANRODEX_Num.Text = FRM_MENU_LIST_RIPRODUZIONEISD_NUM
        LIST_RiproduzioneLANRODEX_Percorso.Text = FRM_MENU_LIST_RIPRODUZIONEISD_PERCORSO
        LIST_RiproduzioneLANRODEX_Tempo.Text = FRM_MENU_LIST_RIPRODUZIONEISD_TEMPO
        LIST_RiproduzioneLANRODEX_Loc.Text = FRM_MENU_LIST_RIPRODUZIONEISD_AUTOMATICO
        LIST_RiproduzioneLANRODEX_Da.Text = FRM_MENU_LIST_RIPRODUZIONEISD_DA
        LIST_RiproduzioneLANRODEX_A.Text = FRM_MENU_LIST_RIPRODUZIONEISD_A
        LIST_RiproduzioneLANRODEX_Volume.Text = FRM_MENU_LIST_RIPRODUZIONEISD_VOLUME
        LIST_RiproduzioneLANRODEX_Descrizione.Text = FRM_MENU_LIST_RIPRODUZIONEISD_DESCRIZIONE
        BT_RiproduzioneLANRODEX_Riproduci.Text = FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI
        BT_RiproduzioneLANRODEX_Stop.Text = FRM_MENU_BT_RIPRODUZIONEISD_STOP
        BT_RiproduzioneLANRODEX_Elimina.Text = FRM_MENU_BT_RIPRODUZIONEISD_ELIMINA
        BT_LANRODEX_PLAY.Text = FRM_MENU_BT_LANRODEX_PLAY
        BT_LANRODEX_REC.Text = FRM_MENU_BT_LANRODEX_REC
        BT_LANRODEX_STOP.Text = FRM_MENU_BT_LANRODEX_STOP
        BT_LANRODEX_ELIMINA.Text = FRM_MENU_BT_LANRODEX_ELIMINA
        BT_LANRODEX_PLAY_DA_A.Text = FRM_MENU_BT_LANRODEX_DA_A

        ToolMenu_COM.Text = FRM_MENU_TOOLMENU_COM
        ToolMenu_Impostazioni.Text = FRM_MENU_TOOLMENU_SALVA
        ToolMenu_Info.Text = FRM_MENU_TOOLMENU_INFO

    End Sub


    Private Sub Aggiorna_Form()

        'Visualizzo nella ComboBox i valori della resistenza ROSC delle LANRODEX
        CMB_Tipo_ROSC.Items.Clear()

        ' The order of these items is the meaning of LANRODEX_ROSC. Inserting or reordering entries
        ' shifts every stored index to a different resistor.
        CMB_Tipo_ROSC.Items.Add("47000 ohm")
        CMB_Tipo_ROSC.Items.Add("56000 ohm")
        CMB_Tipo_ROSC.Items.Add("68000 ohm")
        CMB_Tipo_ROSC.Items.Add("82000 ohm")
        CMB_Tipo_ROSC.Items.Add("100000 ohm")
        CMB_Tipo_ROSC.Items.Add("120000 ohm")
        CMB_Tipo_ROSC.Items.Add("150000 ohm")

        ' LANRODEX_ROSC is a position in the list above, not a resistance. It must be from 0 to 6 (or
        ' -1 for no selection), or setting SelectedIndex throws ArgumentOutOfRangeException.
        CMB_Tipo_ROSC.SelectedIndex = LANRODEX_ROSC

        CMB_TipoLANRODEX.Items.Clear()

        ' The order of these models is the meaning of LANRODEX_TIPO. New models should be appended so
        ' existing stored indexes keep their model.
        CMB_TipoLANRODEX.Items.Add("LANRODEX1730")
        CMB_TipoLANRODEX.Items.Add("LANRODEX1740")
        CMB_TipoLANRODEX.Items.Add("LANRODEX1750")
        CMB_TipoLANRODEX.Items.Add("LANRODEX1760")
        CMB_TipoLANRODEX.Items.Add("LANRODEX1790")
        CMB_TipoLANRODEX.Items.Add("LANRODEX17120")
        CMB_TipoLANRODEX.Items.Add("LANRODEX17150")
        CMB_TipoLANRODEX.Items.Add("LANRODEX17180")
        CMB_TipoLANRODEX.Items.Add("LANRODEX17210")
        CMB_TipoLANRODEX.Items.Add("LANRODEX17240")

        ' LANRODEX_TIPO must be from 0 to 9 (or -1), or SelectedIndex throws
        ' ArgumentOutOfRangeException.
        CMB_TipoLANRODEX.SelectedIndex = LANRODEX_TIPO

        'Aggiorno lo Scroll del Volume
        Scroll_Volume.Value = Scroll_Volume.Maximum
        ' The bar is inverted: the shown percentage is the distance from Maximum, so setting Value
        ' to Maximum shows 0%. With Maximum 100 and Value 100, (100 - 100) / 1 gives 0%; Value 25
        ' would give 75%. The division is Double, so a Maximum of 0 yields NaN rather than an
        ' exception.
        LBL_Volume.Text = (Scroll_Volume.Maximum - Scroll_Volume.Value) / (Scroll_Volume.Maximum / 100) & "%"

        CMB_Messaggi_Numero.Items.Clear()

        For Conta As Integer = 1 To 120
            CMB_Messaggi_Numero.Items.Add(Conta) 'numeri da 1 a 120
        Next Conta

        ' Index 0 is message 1, so an index is always the message number minus 1.
        CMB_Messaggi_Numero.SelectedIndex = 0
        CHK_Messaggi_Automatico.Checked = True
        ' CInt rounds half to even. With Maximum 15, 15 / 2 = 7.5 becomes 8; with Maximum 13, 6.5
        ' becomes 6.
        SCROLL_Messaggi_Volume.Value = CInt(SCROLL_Messaggi_Volume.Maximum / 2)
        ' The percentage is not rounded. With Maximum 15 and Value 8 it shows 53.333...%.
        LBL_Messaggi_VolumeVAL.Text = SCROLL_Messaggi_Volume.Value / (SCROLL_Messaggi_Volume.Maximum / 100) & "%"

        'Leggo la posizione della cartella delle tracce e carico la lista delle tracce
        Variabili.PERCORSO_TRACCE = Percorso_Tracce_INI()
        ' The tracks path is assigned first so it is in place when the list is loaded.
        Carica_Lista_Tracce()

    End Sub


End Class
