Imports System.Windows.Forms
''' <summary>
''' Holds every caption and message the forms show, as public fields. Fields with no initializer
''' stay Nothing until Leggi_File_Lingua runs, so forms must read them only after that call.
''' </summary>
Module Lingua_Sistema

    'Percorso del file INI che contiene la struttura dei menù e testi del software
    Public PERCORSO_LINGUA As String

    'Menù principale
    Public FRM_MENU_INFO_TESTO As String
    ''' <summary>
    ''' Filled from key "File" of section FRM_MENU. The fallback "&amp;File" uses the Windows Forms
    ''' ampersand, which makes the next letter the menu access key, so a translation without an
    ''' "&amp;" has no access key.
    ''' </summary>
    Public FRM_MENU_FILE_TESTO As String
    Public FRM_MENU_STRUMENTI_TESTO As String
    Public FRM_MENU_STRUMENTI_IMPOSTAZIONI_TESTO As String

    ''' <summary>
    ''' Read from keys "Apri", "Nuovo", "Salva" and "Esci" in FRM_MENU. Each has an Italian fallback
    ''' that starts with "&amp;" for the access key.
    ''' </summary>
    Public FRM_MENU_FILE_APRI_TESTO As String
    Public FRM_MENU_FILE_NUOVO_TESTO As String
    ''' <summary>
    ''' Unlike its neighbours, this value and FRM_MENU_FILE_NUOVO_TESTO_NUOVO hold message text
    ''' rather than a menu caption. Their fallbacks are a question about creating a new file without
    ''' saving and the short text "Nuovo...".
    ''' </summary>
    Public FRM_MENU_FILE_NUOVO_TESTO_CONFERMA As String
    Public FRM_MENU_FILE_NUOVO_TESTO_NUOVO As String
    Public FRM_MENU_FILE_SALVA_TESTO As String
    Public FRM_MENU_FILE_ESCI_TESTO As String

    ''' <summary>
    ''' FRM_MENU_BT_TIPO_LANRODEX and FRM_MENU_BT_TIPO_RICHIEDIMEX share the fallback "Richiedi" but
    ''' come from separate keys, "BT_Tipo" and "BT_Tipo_RichiediMex". A language file can therefore
    ''' give the two buttons different wording.
    ''' </summary>
    Public FRM_MENU_BT_TIPO_LANRODEX As String
    Public FRM_MENU_LBL_TIPO_LANRODEX As String
    Public FRM_MENU_LBL_TIPO_FREQUENZA As String
    Public FRM_MENU_LBL_TIPO_MAXLOC As String
    Public FRM_MENU_LBL_TIPO_SECMAX As String
    Public FRM_MENU_GRP_TIPO_LANRODEX As String
    Public FRM_MENU_LBL_TIPO_NUMMEX As String
    Public FRM_MENU_BT_TIPO_RICHIEDIMEX As String

    ''' <summary>
    ''' Read from keys "ToolMenu_COM", "ToolMenu_Salva", "ToolMenu_Impostazioni" and "ToolMenu_Info"
    ''' in FRM_MENU. These are apart from the File and Strumenti menu keys, so where the Italian
    ''' fallbacks match, such as "Impostazioni" and "Informazioni", a translation must still set
    ''' both keys.
    ''' </summary>
    Public FRM_MENU_TOOLMENU_COM As String
    Public FRM_MENU_TOOLMENU_SALVA As String
    Public FRM_MENU_TOOLMENU_IMPOSTAZIONI As String
    Public FRM_MENU_TOOLMENU_INFO As String

    Public FRM_MENU_GRP_VOLUME As String
    Public FRM_MENU_GRP_MESSAGGI As String


    ''' <summary>
    ''' Fallbacks "Aperta" and "Chiusa" come from keys "LBL_COM_Open" and "LBL_COM_Close". They form
    ''' a pair, one text for each port state, so a translation should cover both.
    ''' </summary>
    Public FRM_MENU_LBL_COM_OPEN As String
    Public FRM_MENU_LBL_COM_CLOSE As String

    ''' <summary>
    ''' Each field here is read from an FRM_MENU key that repeats the field suffix in mixed case.
    ''' For example, DURATATRACCIA comes from "LBL_Messaggi_DurataTraccia" and SFOGLIA comes from
    ''' "BT_Messaggi_Sfoglia".
    ''' </summary>
    Public FRM_MENU_LBL_MESSAGGI_DESCRIZIONE As String
    Public FRM_MENU_LBL_MESSAGGI_TRACCIA As String
    Public FRM_MENU_LBL_MESSAGGI_DURATATRACCIA As String
    Public FRM_MENU_LBL_MESSAGGI_DA As String
    Public FRM_MENU_LBL_MESSAGGI_A As String
    Public FRM_MENU_LBL_MESSAGGI_VOLUME As String
    Public FRM_MENU_BT_MESSAGGI_SFOGLIA As String
    Public FRM_MENU_BT_MESSAGGI_PLAY As String
    ''' <summary>
    ''' Despite the BT_ prefix, key "BT_Messaggi_Play_Desc1" falls back to a track-not-found
    ''' message, not to a button caption.
    ''' </summary>
    Public FRM_MENU_BT_MESSAGGI_PLAY_DESC1 As String
    Public FRM_MENU_BT_MESSAGGI_PAUSA As String
    Public FRM_MENU_BT_MESSAGGI_STOP As String
    Public FRM_MENU_BT_MESSAGGI_AZZERA As String

    ''' <summary>
    ''' Keys follow BT_Messaggi_Aggiungi_DescN. Desc1 and Desc3 fall back to message bodies, while
    ''' Desc2 and Desc4 fall back to short titles ending in "...", so the fields pair up as text and
    ''' caption.
    ''' </summary>
    Public FRM_MENU_BT_MESSAGGI_AGGIUNGI As String
    Public FRM_MENU_BT_MESSAGGI_AGGIUNGI_DESC1 As String
    Public FRM_MENU_BT_MESSAGGI_AGGIUNGI_DESC2 As String
    Public FRM_MENU_BT_MESSAGGI_AGGIUNGI_DESC3 As String
    Public FRM_MENU_BT_MESSAGGI_AGGIUNGI_DESC4 As String

    Public FRM_MENU_CHK_MESSAGGI_AUTOMATICO As String

    ''' <summary>
    ''' Every field named with RIPRODUZIONEISD is read from a key spelled with RiproduzioneLANRODEX.
    ''' For example, FRM_MENU_GRP_RIPRODUZIONEISD comes from "GRP_RiproduzioneLANRODEX", so
    ''' searching a language file for the field's name finds nothing.
    ''' </summary>
    Public FRM_MENU_GRP_RIPRODUZIONEISD As String
    Public FRM_MENU_LBL_RIPRODUZIONEISD As String
    Public FRM_MENU_LBL_RIPRODUZIONEISD_TRACCIAOK As String
    Public FRM_MENU_LBL_RIPRODUZIONEISD_TRACCIAKO As String

    ''' <summary>
    ''' Column header texts come from keys LIST_RiproduzioneLANRODEX_Num through
    ''' LIST_RiproduzioneLANRODEX_Volume. TEMPO alone takes its key from the word DURATA rather than
    ''' from its own name.
    ''' </summary>
    Public FRM_MENU_LIST_RIPRODUZIONEISD_NUM As String
    Public FRM_MENU_LIST_RIPRODUZIONEISD_PERCORSO As String
    Public FRM_MENU_LIST_RIPRODUZIONEISD_TEMPO As String
    Public FRM_MENU_LIST_RIPRODUZIONEISD_DESCRIZIONE As String
    Public FRM_MENU_LIST_RIPRODUZIONEISD_AUTOMATICO As String
    Public FRM_MENU_LIST_RIPRODUZIONEISD_DA As String
    Public FRM_MENU_LIST_RIPRODUZIONEISD_A As String
    Public FRM_MENU_LIST_RIPRODUZIONEISD_VOLUME As String

    Public FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI As String
    Public FRM_MENU_BT_RIPRODUZIONEISD_PAUSA As String
    ''' <summary>
    ''' DESC1 (fallback "Traccia") and DESC2 (fallback "in riproduzione") are stored as two separate
    ''' strings. This module never joins them, so combining them is left to the code that reads
    ''' these fields.
    ''' </summary>
    Public FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI_DESC1 As String
    Public FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI_DESC2 As String
    Public FRM_MENU_BT_RIPRODUZIONEISD_STOP As String
    Public FRM_MENU_BT_RIPRODUZIONEISD_ELIMINA As String
    Public FRM_MENU_BT_RIPRODUZIONEISD_ELIMINA_DESC1 As String
    Public FRM_MENU_BT_RIPRODUZIONEISD_ELIMINA_DESC2 As String

    ''' <summary>
    ''' Read from keys "BT_LANRODEX_Play", "BT_LANRODEX_REC", "BT_LANRODEX_Stop",
    ''' "BT_LANRODEX_Elimina" and "BT_LANRODEX_DA_A" in section FRM_MENU.
    ''' </summary>
    Public FRM_MENU_BT_LANRODEX_PLAY As String
    Public FRM_MENU_BT_LANRODEX_REC As String
    Public FRM_MENU_BT_LANRODEX_STOP As String
    Public FRM_MENU_BT_LANRODEX_ELIMINA As String
    Public FRM_MENU_BT_LANRODEX_DA_A As String

    'Menù Info (Riguardo)
    Public FRM_ABOUT_TITLE As String
    Public FRM_ABOUT_OK As String
    Public FRM_ABOUT_NOME As String
    Public FRM_ABOUT_VERSIONE As String
    Public FRM_ABOUT_COPYRIGHT As String
    ''' <summary>
    ''' Key "Societa" has no accent although its fallback "Società" does. Unlike the STRUMENTI keys
    ''' "Velocità" and "Parità", this key must be written without the accent in a language file.
    ''' </summary>
    Public FRM_ABOUT_SOCIETA As String
    Public FRM_ABOUT_FILTRO As String

    'MessageBox di sistema
    Public FRM_MENU_MSGBOX_ELIMINA_DESC1 As String
    ''' <summary>
    ''' These fields sit under their own heading, but their keys are read from section FRM_MENU:
    ''' MSGBOX_Elimina_DESC1/2, MSGBOX_NOTRACK_DESC1/2 and MSGBOX_PLAYDAA_DESC1/2. In each pair,
    ''' DESC1 falls back to the message and DESC2 to a short title.
    ''' </summary>
    Public FRM_MENU_MSGBOX_ELIMINA_DESC2 As String
    Public FRM_MENU_MSGBOX_NOTRACK_DESC1 As String
    Public FRM_MENU_MSGBOX_NOTRACK_DESC2 As String
    Public FRM_MENU_MSGBOX_PLAYDAA_DESC1 As String
    Public FRM_MENU_MSGBOX_PLAYDAA_DESC2 As String

    'Sezione Form Impostazioni (Strumenti)
    Public STRUMENTI_TAB1_TESTO As String
    ''' <summary>
    ''' Tab captions come from keys "Tab1" and "Tab3" of section STRUMENTI, with fallbacks "Porta di
    ''' Comunicazione" and "Lingua".
    ''' </summary>
    Public STRUMENTI_TAB3_TESTO As String
    Public STRUMENTI_LBL_COM_DESC_TESTO As String
    Public STRUMENTI_LBL_LINGUA_DESC_TESTO As String

    ''' <summary>
    ''' These labels come from section STRUMENTI, not FRM_MENU. Their keys are short names such as
    ''' "Porta", "Dati", "Stop" and "Flusso".
    ''' </summary>
    Public STRUMENTI_LBL_PORTA_TESTO As String
    Public STRUMENTI_LBL_DATI_TESTO As String
    Public STRUMENTI_LBL_STOP_TESTO As String
    Public STRUMENTI_LBL_VELOCITA_TESTO As String
    Public STRUMENTI_LBL_PARITA_TESTO As String
    Public STRUMENTI_LBL_FLUSSO_TESTO As String
    Public STRUMENTI_BT_ESCI_TESTO As String
    Public STRUMENTI_BT_SALVA_TESTO As String

    ''' <summary>
    ''' Key "Frm" in STRUMENTI has the fallback "Impostazioni". This matches
    ''' FRM_MENU_STRUMENTI_IMPOSTAZIONI_TESTO, yet the two values are read from different sections
    ''' and set independently.
    ''' </summary>
    Public STRUMENTI_FRM_TESTO As String

    'Stati LANRODEX
    Public LANRODEX_STATO_PLAY As String

    ''' <summary>
    ''' Read from section LANRODEX with keys "STATO_Rec", "STATO_Nothing", "STATO_Rec_DESC1",
    ''' "STATO_Inizializza" and "STATO_Elimina".
    ''' </summary>
    Public LANRODEX_STATO_REC As String
    Public LANRODEX_STATO_NOTHING As String
    Public LANRODEX_STATO_REC_DESC1 As String
    Public LANRODEX_STATO_INIZIALIZZA As String
    Public LANRODEX_STATO_ELIMINA As String

    'Percorso del file INI che contiene la configurazione dell'utente (Language.ini che definisce l'ultima lingua usata e quelle disponibili all'utilizzo)
    Public PERCORSO_CONFIG_LINGUA As String = ""

    'Testi della lingua di sistema utilizzata
    Public Lingua As String = ""
    ''' <summary>
    ''' Read from Language.ini but not parsed here; the text is kept exactly as stored.
    ''' </summary>
    Public Lingue_Disponibili As String = ""

    'Percorso i file lingua
    Public Function Percorso_SFW_Directory() As String

        ' Application.StartupPath is the folder of the running executable, not the current working
        ' directory. This means Language.ini and every language file are looked up next to the
        ' program, wherever it is launched from.
        Dim f As String = Application.StartupPath
        ' Mid with a start equal to the length returns the last character. StartupPath usually has
        ' no trailing separator, but a drive root such as "D:\" does, and this check keeps the
        ' path from getting a doubled backslash. Example: "C:\Prog" becomes "C:\Prog\", while
        ' "D:\" stays as it is.
        If Mid(f, f.Length) <> "\" Then
            f += "\"
        End If

        ' Both callers append a bare file name to this result, so they rely on the trailing
        ' backslash ensured above.
        Return f

    End Function
    ''' <summary>
    ''' Builds the language file path from the current value of Lingua. For example, "C:\Prog\" and
    ''' "Italian" give "C:\Prog\Italian.ini". Lingua must already be read, or the path names the
    ''' wrong file.
    ''' </summary>
    Public Function Percorso_Lingua_INI() As String

        Dim f As String = Percorso_SFW_Directory()
        ' Lingua is used as the file's base name exactly as read, with no check that such a file
        ' exists. For example, "English" gives "English.ini" in the program folder.
        f += Lingua + ".ini"

        Return f

    End Function
    ''' <summary>
    ''' Language.ini sits next to the executable and names the language in use and the ones offered.
    ''' </summary>
    Public Function Percorso_Lingua_Config_INI() As String

        Dim f As String = Percorso_SFW_Directory()
        ' Unlike Percorso_Lingua_INI, this path does not depend on Lingua. It can be built before
        ' any language is known, which Leggi_File_Lingua needs for its first step.
        f += "Language.ini"

        Return f

    End Function


    'LEGGI FILE
    Public Sub Leggi_File_Lingua()
        'Scopro quale lingua usare
        PERCORSO_CONFIG_LINGUA = Percorso_Lingua_Config_INI()

        ' Must come before PERCORSO_LINGUA is built, because Percorso_Lingua_INI reads Lingua.
        ' Without the key the language is "Italian", which matches the Italian fallback texts
        ' below.
        Lingua = INI.FileINI.Read(PERCORSO_CONFIG_LINGUA, "Lingua", "Sistema", "Italian")
        ' Uses the same section as Lingua, and its fallback is also "Italian". When Language.ini
        ' lacks the "Disponibili" key, the available list names only the default language.
        Lingue_Disponibili = INI.FileINI.Read(PERCORSO_CONFIG_LINGUA, "Lingua", "Disponibili", "Italian")

        'Costruisco il percorso del file della lingua da caricare
        PERCORSO_LINGUA = Percorso_Lingua_INI()

        'Carico le variabili
        FRM_MENU_FILE_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "File", "&File")
        ' Each read is independent of the others, so the order of these assignments does not
        ' matter.
        FRM_MENU_FILE_APRI_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "Apri", "&Apri file Tracce Audio")
        FRM_MENU_FILE_NUOVO_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "Nuovo", "&Nuovo file Tracce Audio")
        FRM_MENU_FILE_NUOVO_TESTO_CONFERMA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "Nuovo_Testo_Conferma", "Proseguire con la creazione del nuovo file senza salvare una copia?")
        FRM_MENU_FILE_NUOVO_TESTO_NUOVO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "Nuovo_Testo_Nuovo", "Nuovo...")
        FRM_MENU_FILE_SALVA_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "Salva", "&Salva file Tracce Audio")
        FRM_MENU_FILE_ESCI_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "Esci", "&Esci")
        FRM_MENU_STRUMENTI_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "Strumenti", "&Strumenti")
        FRM_MENU_STRUMENTI_IMPOSTAZIONI_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "Impostazioni", "&Impostazioni")
        ' Key "Info" is separate from "ToolMenu_Info", although both fall back to "Informazioni".
        ' The menu entry and the toolbar entry can therefore show different texts.
        FRM_MENU_INFO_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "Info", "Informazioni")

        FRM_MENU_BT_TIPO_LANRODEX = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_Tipo", "Richiedi")
        FRM_MENU_LBL_TIPO_LANRODEX = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_Tipo", "Modello:")
        FRM_MENU_LBL_TIPO_FREQUENZA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_Tipo_Frequenza", "Frequenza:")
        FRM_MENU_LBL_TIPO_SECMAX = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_Tipo_SecMax", "Sec. Max.:")
        FRM_MENU_LBL_TIPO_MAXLOC = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_Tipo_MaxLoc", "Max. Loc.:")
        FRM_MENU_GRP_TIPO_LANRODEX = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "GRP_Tipo", "Info LANRODEX")
        FRM_MENU_LBL_TIPO_NUMMEX = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_Tipo_NumMex", "R_Osc:")
        FRM_MENU_BT_TIPO_RICHIEDIMEX = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_Tipo_RichiediMex", "Richiedi")

        FRM_MENU_GRP_VOLUME = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "GRP_Volume", "Volume")
        FRM_MENU_GRP_MESSAGGI = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "GRP_Messaggi", "Gestione Messaggi")
        FRM_MENU_LBL_COM_OPEN = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_COM_Open", "Aperta")
        FRM_MENU_LBL_COM_CLOSE = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_COM_Close", "Chiusa")

        FRM_MENU_LBL_MESSAGGI_DESCRIZIONE = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_Messaggi_Descrizione", "Descrizione Messaggio:")
        FRM_MENU_LBL_MESSAGGI_TRACCIA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_Messaggi_Traccia", "Traccia audio da riprodurre:")
        FRM_MENU_LBL_MESSAGGI_DURATATRACCIA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_Messaggi_DurataTraccia", "Durata Traccia Audio:")
        ' "Da:" and "A:" label the message editor fields. The list columns
        ' (LIST_RiproduzioneLANRODEX_Da/_A) and the BT_LANRODEX_DA_A button read their own keys,
        ' so translating one does not change the others.
        FRM_MENU_LBL_MESSAGGI_DA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_Messaggi_Da", "Da:")
        FRM_MENU_LBL_MESSAGGI_A = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_Messaggi_A", "A:")
        FRM_MENU_LBL_MESSAGGI_VOLUME = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_Messaggi_Volume", "Volume Traccia Audio")

        FRM_MENU_BT_MESSAGGI_SFOGLIA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_Messaggi_Sfoglia", "Sfoglia")
        FRM_MENU_BT_MESSAGGI_PLAY = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_Messaggi_Play", "Play")
        FRM_MENU_BT_MESSAGGI_PLAY_DESC1 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_Messaggi_Play_Desc1", "La traccia scelta non è stata trovata!")
        FRM_MENU_BT_MESSAGGI_PAUSA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_Messaggi_Pausa", "Pausa")
        FRM_MENU_BT_MESSAGGI_STOP = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_Messaggi_Stop", "Stop")
        FRM_MENU_BT_MESSAGGI_AZZERA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_Messaggi_Azzera", "Azzera Dati")

        FRM_MENU_BT_MESSAGGI_AGGIUNGI = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_Messaggi_Aggiungi", "Aggiungi/Aggiorna")
        FRM_MENU_BT_MESSAGGI_AGGIUNGI_DESC1 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_Messaggi_Aggiungi_Desc1", "Sei sicuro di voler aggiungere il messaggio alla lista?")
        FRM_MENU_BT_MESSAGGI_AGGIUNGI_DESC2 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_Messaggi_Aggiungi_Desc2", "Aggiungi...")
        FRM_MENU_BT_MESSAGGI_AGGIUNGI_DESC3 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_Messaggi_Aggiungi_Desc3", "Alcuni dati fondamentali non sono stati inseriti pertanto non è possibile procedere. Verifiare i dati immessi e riprovare.")
        FRM_MENU_BT_MESSAGGI_AGGIUNGI_DESC4 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_Messaggi_Aggiungi_Desc4", "Errore...")

        FRM_MENU_CHK_MESSAGGI_AUTOMATICO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "CHK_Messaggi_Automatico", "Calcola automaticamente locazioni di memoria in base alla durata della traccia")

        ' The group box title is the first of the RiproduzioneLANRODEX keys. Its field keeps the
        ' RIPRODUZIONEISD spelling used by the declarations.
        FRM_MENU_GRP_RIPRODUZIONEISD = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "GRP_RiproduzioneLANRODEX", "Riproduzione Messaggi su LANRODEX")

        FRM_MENU_LIST_RIPRODUZIONEISD_NUM = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LIST_RiproduzioneLANRODEX_Num", "Messaggio")
        FRM_MENU_LIST_RIPRODUZIONEISD_PERCORSO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LIST_RiproduzioneLANRODEX_Percorso", "File Audio")
        ' The key is "LIST_RiproduzioneLANRODEX_DURATA", not a name built from the field; language
        ' files must use this exact key.
        FRM_MENU_LIST_RIPRODUZIONEISD_TEMPO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LIST_RiproduzioneLANRODEX_DURATA", "Tempo")
        FRM_MENU_LIST_RIPRODUZIONEISD_DESCRIZIONE = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LIST_RiproduzioneLANRODEX_Descrizione", "Descrizione")
        FRM_MENU_LIST_RIPRODUZIONEISD_AUTOMATICO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LIST_RiproduzioneLANRODEX_Automatico", "Loc.")
        FRM_MENU_LIST_RIPRODUZIONEISD_DA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LIST_RiproduzioneLANRODEX_Da", "Da")
        FRM_MENU_LIST_RIPRODUZIONEISD_A = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LIST_RiproduzioneLANRODEX_A", "A")
        FRM_MENU_LIST_RIPRODUZIONEISD_VOLUME = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LIST_RiproduzioneLANRODEX_Volume", "Volume")

        ' The fallback refers to the button as 'Riproduci Tracce', while that button's own
        ' fallback, from key BT_RiproduzioneLANRODEX_Riproduci, reads "Riproduci Tracce
        ' Selezionate". A translation that renames the button should update this text to match.
        FRM_MENU_LBL_RIPRODUZIONEISD = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_RiproduzioneLANRODEX", "Seleziona dall'elenco sottostante le tracce che desideri trasferire sull'LANRODEX e quindi premi il tasto 'Riproduci Tracce' per effettuare la riproduzione e quindi la registrazione sull'LANRODEX scelto.")
        FRM_MENU_LBL_RIPRODUZIONEISD_TRACCIAOK = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_RiproduzioneLANRODEX_TracciaOK", "Percorso valido (Traccia Audio trovata)")
        FRM_MENU_LBL_RIPRODUZIONEISD_TRACCIAKO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "LBL_RiproduzioneLANRODEX_TracciaKO", "Percorso non valido (Traccia Audio non trovata)")

        FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_RiproduzioneLANRODEX_Riproduci", "Riproduci Tracce Selezionate")
        FRM_MENU_BT_RIPRODUZIONEISD_PAUSA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_RiproduzioneLANRODEX_Pausa", "Pausa Tracce")
        FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI_DESC1 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_RiproduzioneLANRODEX_Riproduci_Desc1", "Traccia")
        FRM_MENU_BT_RIPRODUZIONEISD_RIPRODUCI_DESC2 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_RiproduzioneLANRODEX_Riproduci_Desc2", "in riproduzione")

        FRM_MENU_BT_RIPRODUZIONEISD_STOP = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_RiproduzioneLANRODEX_Stop", "Stop Riproduzione")
        FRM_MENU_BT_RIPRODUZIONEISD_ELIMINA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_RiproduzioneLANRODEX_Elimina", "Elimina Tracce Selezionate")
        FRM_MENU_BT_RIPRODUZIONEISD_ELIMINA_DESC1 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_RiproduzioneLANRODEX_Elimina_Desc1", "Confermi di voler eliminare le tracce selezionate dall'elenco?")
        FRM_MENU_BT_RIPRODUZIONEISD_ELIMINA_DESC2 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_RiproduzioneLANRODEX_Elimina_Desc2", "Cancellazione...")

        FRM_MENU_BT_LANRODEX_PLAY = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_LANRODEX_Play", "Riproduzione da LANRODEX")
        FRM_MENU_BT_LANRODEX_REC = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_LANRODEX_REC", "Registrazione su LANRODEX")
        FRM_MENU_BT_LANRODEX_STOP = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_LANRODEX_Stop", "Stop Operazione su LANRODEX")
        FRM_MENU_BT_LANRODEX_ELIMINA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_LANRODEX_Elimina", "Elimina Tracce da LANRODEX")
        FRM_MENU_BT_LANRODEX_DA_A = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "BT_LANRODEX_DA_A", "Riproduci da...a")

        FRM_MENU_MSGBOX_ELIMINA_DESC1 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "MSGBOX_Elimina_DESC1", "Confermi di voler procedere con l'azzeramento della memoria dell'LANRODEX?")
        FRM_MENU_MSGBOX_ELIMINA_DESC2 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "MSGBOX_Elimina_DESC2", "Eliminazione...")

        ' Key suffix NOTRACK goes with a fallback saying the LANRODEX is not ready or blocked. The
        ' title comes from MSGBOX_NOTRACK_DESC2 in the line after.
        FRM_MENU_MSGBOX_NOTRACK_DESC1 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "MSGBOX_NOTRACK_DESC1", "LANRODEX non pronto o in blocco, riavviare unità.")
        FRM_MENU_MSGBOX_NOTRACK_DESC2 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "MSGBOX_NOTRACK_DESC2", "Informazione...")

        FRM_MENU_MSGBOX_PLAYDAA_DESC1 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "MSGBOX_PLAYDAA_DESC1", "Valori immessi non validi! I campi 'Da'/'A' devono essere valori numerici.")
        FRM_MENU_MSGBOX_PLAYDAA_DESC2 = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "MSGBOX_PLAYDAA_DESC2", "Errore...")

        FRM_MENU_TOOLMENU_COM = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "ToolMenu_COM", "Connetti/Disconnetti")
        FRM_MENU_TOOLMENU_SALVA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "ToolMenu_Salva", "Salva file di configurazione")
        FRM_MENU_TOOLMENU_IMPOSTAZIONI = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "ToolMenu_Impostazioni", "Impostazioni")
        FRM_MENU_TOOLMENU_INFO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_MENU", "ToolMenu_Info", "Informazioni")

        ' The section changes to STRUMENTI for the settings form, so the same key placed under
        ' FRM_MENU would not be found.
        STRUMENTI_LBL_PORTA_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "STRUMENTI", "Porta", "Porta:")
        STRUMENTI_LBL_DATI_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "STRUMENTI", "Dati", "bit Dati:")
        STRUMENTI_LBL_STOP_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "STRUMENTI", "Stop", "bit Stop:")
        ' The keys "Velocità" and "Parità" contain accented letters, so language files must spell
        ' them identically.
        STRUMENTI_LBL_VELOCITA_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "STRUMENTI", "Velocità", "Velocità:")
        STRUMENTI_LBL_PARITA_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "STRUMENTI", "Parità", "Parità:")
        STRUMENTI_LBL_FLUSSO_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "STRUMENTI", "Flusso", "Flusso:")
        STRUMENTI_TAB1_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "STRUMENTI", "Tab1", "Porta di Comunicazione")
        STRUMENTI_TAB3_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "STRUMENTI", "Tab3", "Lingua")
        ' Only the fallback holds this long description; a language file replaces it whole with
        ' the value under key "Com_Descrizione".
        STRUMENTI_LBL_COM_DESC_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "STRUMENTI", "Com_Descrizione", "Selezionare qui di seguito la porta COM (USB/Seriale) che si desidera utilizzare per comunicare con l'hardware. Selezionare inoltre la velocità di comunicazione indicata dal produttore.")
        STRUMENTI_LBL_LINGUA_DESC_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "STRUMENTI", "Lingua_Descrizione", "Seleziona la lingua da utilizzare come predefinita nel software di gestione.")
        STRUMENTI_BT_SALVA_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "STRUMENTI", "BT_Salva", "Salva")
        STRUMENTI_BT_ESCI_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "STRUMENTI", "BT_Esci", "Esci")
        STRUMENTI_FRM_TESTO = INI.FileINI.Read(PERCORSO_LINGUA, "STRUMENTI", "Frm", "Impostazioni")

        ' The LANRODEX status texts live in their own section, LANRODEX.
        LANRODEX_STATO_PLAY = INI.FileINI.Read(PERCORSO_LINGUA, "LANRODEX", "STATO_Play", "Riproduzione in corso")
        LANRODEX_STATO_REC = INI.FileINI.Read(PERCORSO_LINGUA, "LANRODEX", "STATO_Rec", "Registrazione in corso")
        LANRODEX_STATO_NOTHING = INI.FileINI.Read(PERCORSO_LINGUA, "LANRODEX", "STATO_Nothing", "Nessuna operazione in corso")
        ' STATO_Rec_DESC1 sits among the status texts, but its fallback is an error saying the
        ' LANRODEX capacity is not enough, not a status.
        LANRODEX_STATO_REC_DESC1 = INI.FileINI.Read(PERCORSO_LINGUA, "LANRODEX", "STATO_Rec_DESC1", "Impossibile riprodurre perchè la capacità su LANRODEX non è sufficiente!")
        LANRODEX_STATO_INIZIALIZZA = INI.FileINI.Read(PERCORSO_LINGUA, "LANRODEX", "STATO_Inizializza", "Inizializzazione LANRODEX in corso")
        LANRODEX_STATO_ELIMINA = INI.FileINI.Read(PERCORSO_LINGUA, "LANRODEX", "STATO_Elimina", "Eliminazione in corso")

        ' The About box texts come from the FRM_ABOUT section.
        FRM_ABOUT_TITLE = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_ABOUT", "Title", "Informazioni su")
        FRM_ABOUT_OK = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_ABOUT", "Ok", "Ok")
        FRM_ABOUT_NOME = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_ABOUT", "Nome", "Nome Prodotto")
        FRM_ABOUT_VERSIONE = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_ABOUT", "Versione", "Versione")
        FRM_ABOUT_COPYRIGHT = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_ABOUT", "Copyright", "Copyright")
        FRM_ABOUT_SOCIETA = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_ABOUT", "Societa", "Società")
        ' Once the method reaches this line, every field declared in this module has been
        ' assigned, either from the language file or from its fallback.
        FRM_ABOUT_FILTRO = INI.FileINI.Read(PERCORSO_LINGUA, "FRM_ABOUT", "Filtro", "File Tracce Audio")

    End Sub


End Module
