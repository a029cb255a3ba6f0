Public NotInheritable Class SplashScreen1

    ''' <summary>
    ''' Version.Text is the designer's format template, so the minor version pads to two digits:
    ''' version 2.5 shows "Version 2.05".
    ''' </summary>
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Instelling van de programmaversie
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' Opmaak van tekenreeks versie via de informatie over de toepassingsassemblage
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        ' Kopie toevoegen
        Copyright.Text = My.Application.Info.Copyright
    End Sub
End Class
