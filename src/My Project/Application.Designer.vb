Namespace My

    ''' <summary>
    ''' Avvio dell'applicazione: il compilatore scrive Main, qui si indica la finestra principale.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FenriLia.Frm_Menu
        End Sub

    End Class

End Namespace
