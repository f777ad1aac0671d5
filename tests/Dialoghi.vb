<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal dialogs that the editor opens, in turn, as a user would: a WinForms Timer
''' finds each one among the open forms, notes its title and types in it or clicks one of its
''' buttons. A dialog that comes when no answer is left is noted and closed.
''' </summary>
Friend Module Dialoghi
    Private timer As Timer

    Friend Function Rispondi(ParamArray risposte() As Action(Of Form)) As List(Of String)
        Ferma()
        Dim titoli As New List(Of String)
        Dim risposti As New List(Of Form)
        timer = New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each dialogo As Form In Application.OpenForms
                                       If dialogo.Modal AndAlso dialogo.Visible AndAlso Not risposti.Contains(dialogo) Then
                                           risposti.Add(dialogo)
                                           titoli.Add(dialogo.Text)
                                           If titoli.Count <= risposte.Length Then
                                               risposte(titoli.Count - 1)(dialogo)
                                           Else
                                               dialogo.Close()
                                           End If
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return titoli
    End Function

    Friend Sub Ferma()
        If timer IsNot Nothing Then timer.Dispose()
        timer = Nothing
    End Sub

    ' Clicks the button; a dialog that has no such button is closed, so that no test waits on it.
    Friend Function Premi(pulsante As String) As Action(Of Form)
        Return Sub(dialogo)
                   For Each controllo As Control In dialogo.Controls
                       If TypeOf controllo Is Button AndAlso controllo.Text = pulsante Then
                           CType(controllo, Button).PerformClick()
                           Exit Sub
                       End If
                   Next
                   dialogo.Close()
               End Sub
    End Function

    ' Types the name in a file dialog's name field, then clicks the button.
    Friend Function Scegli(nomeFile As String, pulsante As String) As Action(Of Form)
        Return Sub(dialogo)
                   For Each controllo As Control In dialogo.Controls
                       If controllo.GetType() Is GetType(ComboBox) AndAlso CType(controllo, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then controllo.Text = nomeFile
                   Next
                   Premi(pulsante)(dialogo)
               End Sub
    End Function
End Module
