''' <summary>
''' Builds file paths under the application's startup folder and loads serial-port, device and
''' language settings from INI files into module-level variables. The path functions all rely on
''' Percorso_Software for the trailing backslash.
''' </summary>
Module Funzioni

    'Percorso dei vari file
    Public Function Percorso_Software() As String

        Dim f As String = Application.StartupPath
        ' Mid with start f.Length returns the last character, so "C:\App" becomes "C:\App\" while
        ' "C:\" stays unchanged, and file names can then be appended directly.
        If Mid(f, f.Length) <> "\" Then
            f += "\"
        End If

        Return f

    End Function
    Public Function Percorso_Tracce_INI() As String

        Dim f As String = Percorso_Software()
        f += "Tracce.ini"

        Return f

    End Function
    Public Function Percorso_Config_INI() As String

        Dim f As String = Percorso_Software()
        f += "Config.ini"

        Return f

    End Function

    'Setta le variabili
    Public Sub Leggi_Configurazione()

        'Leggo le impostazioni da file INI

        COM_PORTA = INI.Leggi_INI(PERCORSO_INI, "COM", "Porta", "COM1")
        COM_BAUD = INI.Leggi_INI(PERCORSO_INI, "COM", "Baudrate", "9600")
        COM_DATABIT = INI.Leggi_INI(PERCORSO_INI, "COM", "Data bit", "8")
        COM_STOPBIT = INI.Leggi_INI(PERCORSO_INI, "COM", "Stop bit", "1")

        ' CInt converts the text read, so a non-numeric entry throws here.
        LANRODEX_TIPO = CInt(INI.Leggi_INI(PERCORSO_INI, "LANRODEX", "Modello", "4"))
        LANRODEX_ROSC = CInt(INI.Leggi_INI(PERCORSO_INI, "LANRODEX", "ROsc", "3"))

        ' The language comes from a separate file, PERCORSO_CONFIG_LINGUA.
        Lingua = INI.Leggi_INI(PERCORSO_CONFIG_LINGUA, "Lingua", "Sistema", "Italian")

    End Sub

End Module
