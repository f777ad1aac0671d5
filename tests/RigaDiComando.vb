''' <summary>
''' Run by the tests as `mono JalnoVia.Tests.exe argument`, so that Command() holds what the
''' shell passed, as it does for JalnoVia.exe: it shows the Form1 default instance, writes its
''' title, whether its first character is bold and its text, and, when SALVA is set, types
''' that text and clicks Save.
''' </summary>
Module Avvio
    Sub Main()
        Dim editor As JalnoVia.Form1 = JalnoVia.My.MyProject.Forms.Form1
        editor.Show()
        editor.RichTextBoxPrintCtrl1.Select(0, 1)
        Console.WriteLine(editor.Text)
        Console.WriteLine(editor.RichTextBoxPrintCtrl1.TextLength > 0 AndAlso editor.RichTextBoxPrintCtrl1.SelectionFont.Bold)
        Console.Write(editor.RichTextBoxPrintCtrl1.Text)
        If Environment.GetEnvironmentVariable("SALVA") IsNot Nothing Then
            editor.RichTextBoxPrintCtrl1.SelectedText = Environment.GetEnvironmentVariable("SALVA")
            editor.Button16.PerformClick()
        End If
    End Sub
End Module

Public Class RigaDiComandoTests
    Implements IDisposable

    Private ReadOnly cartella As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "JalnoVia-" & Guid.NewGuid().ToString("N"))).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(cartella, True)
    End Sub

    ' Returns the title, whether the first character is bold, and the text.
    Private Function Avvia(argomenti As String, Optional salva As String = Nothing) As String()
        ' This connects the test host to the display, so that Xvfb, which resets when its last
        ' client leaves, stays up between the editors started here.
        Application.DoEvents()
        Dim info As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "JalnoVia.Tests.exe") & """ " & argomenti) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        If salva IsNot Nothing Then info.EnvironmentVariables("SALVA") = salva
        Using processo As Process = Process.Start(info)
            Dim uscita As String = processo.StandardOutput.ReadToEnd()
            processo.WaitForExit()
            Return uscita.Split({Environment.NewLine}, 3, StringSplitOptions.None)
        End Using
    End Function

    <Fact>
    Public Sub SenzaArgomentoSiApreVuoto()
        Assert.Equal({"JalnoVia - ", "False", ""}, Avvia(""))
    End Sub

    <Fact>
    Public Sub UnPercorsoSempliceSiApreComeTesto()
        Dim percorso As String = IO.Path.Combine(cartella, "nota.txt")
        IO.File.WriteAllText(percorso, "{\rtf1 \b grassetto}")
        Assert.Equal({"JalnoVia - " & percorso, "False", "{\rtf1 \b grassetto}"}, Avvia(percorso))
    End Sub

    <Fact>
    Public Sub UnPercorsoTraVirgoletteSiApreComeRtf()
        Dim percorso As String = IO.Path.Combine(cartella, "con spazi.rtf")
        IO.File.WriteAllText(percorso, "{\rtf1\ansi{\fonttbl{\f0 Times New Roman;}}\f0\b grassetto\b0  e no\par}")
        Dim avvio As String() = Avvia("""" & percorso & """")
        Assert.Equal({"JalnoVia - " & percorso, "True"}, avvio.Take(2))
        Assert.StartsWith("grassetto e no", avvio(2))
    End Sub

    <Fact>
    Public Sub UnPercorsoCheNonEsisteSiApreVuotoEIlSalvataggioLoScrive()
        Dim percorso As String = IO.Path.Combine(cartella, "nuovo.txt")
        Assert.Equal({"JalnoVia - " & percorso, "False", ""}, Avvia(percorso, "scritto qui"))
        Assert.Equal("scritto qui", IO.File.ReadAllText(percorso))
    End Sub
End Class
