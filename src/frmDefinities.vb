Public Class frmDefinities

    Private Sub ListBoxOnderwerp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxOnderwerp.SelectedIndexChanged
        ' zie ook de Resources-editor.

        ' Must equal the "Ini-File" item text in the designer exactly; any other selection leaves
        ' the pane's previous text showing.
        If ListBoxOnderwerp.Text = "Ini-File" Then
            ' lees mbv "My" namespace de tekst uit het resources bestand.
            TextBoxTekst.Text = My.Resources.IniFileMetCommentaar
        End If


    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
