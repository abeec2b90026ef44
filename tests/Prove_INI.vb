''' <summary>Regole dei file INI su cui poggiano configurazione, lingua e lista delle tracce.</summary>
Public Class Prove_INI

    ''' <summary>
    ''' Starts from a deleted temp file, so the first read must return the default "d" and the first
    ''' write must create the file with just the section and key.
    ''' </summary>
    <Fact>
    Public Sub INI_ValorePredefinitoNomiSenzaMaiuscoleESostituzioneSulPosto()
        Dim Percorso As String = Path.Combine(Path.GetTempPath(), "FenriLia_Prova.ini")
        File.Delete(Percorso)
        Assert.Equal("d", Leggi_INI(Percorso, "Uno", "A", "d"))
        Scrivi_INI(Percorso, "Uno", "A", "1")
        Assert.Equal({"[Uno]", "A=1"}, File.ReadAllLines(Percorso))

        File.WriteAllLines(Percorso, {"; nota", "[Uno]", "A=1", "", "[Due]", " B = 2 "})
        ' Section and key names match without regard to case, and keys and values are trimmed, so
        ' "due"/"b" finds " B = 2 " and returns 2.
        Assert.Equal({"d", "d", "2"}, {Leggi_INI(Percorso, "Tre", "A", "d"), Leggi_INI(Percorso, "Uno", "B", "d"), Leggi_INI(Percorso, "due", "b", "d")})
        Scrivi_INI(Percorso, "UNO", "a", "10")
        Scrivi_INI(Percorso, "Uno", "C", "3")
        Scrivi_INI(Percorso, "Tre", "D", "4")
        ' A write to an existing key replaces that line with the caller's spelling (a=10). A new
        ' key goes after the section's last key, before the blank line. A missing section is added
        ' at the end. Comments and other lines stay exactly as they were.
        Assert.Equal({"; nota", "[Uno]", "a=10", "C=3", "", "[Due]", " B = 2 ", "[Tre]", "D=4"}, File.ReadAllLines(Percorso))
    End Sub

End Class
