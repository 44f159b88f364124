Imports System.IO
Imports Xunit

' Every test works on the program's own default instances, so none may run beside another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test drives the program's default Form1 by setting its controls and clicking its buttons,
''' then checks the labels, the progress bar and the file. xUnit makes a new instance of this class
''' for each test, so the constructor and Dispose run around every test.
''' </summary>
Public Class TestDiBattituraTests
    Implements IDisposable

    ''' <summary>
    ''' Holds the text of input.txt from before the test; Dispose writes it back so that lists saved
    ''' through the editor don't carry over to later tests.
    ''' </summary>
    Private ReadOnly listaOriginale As String
    Private ReadOnly f As Form1

    Public Sub New()
        ' input.txt is a relative path, so the current directory is set to the test output folder,
        ' where the file must sit.
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        listaOriginale = File.ReadAllText("input.txt")
        ' This is the same default instance that the Parole form reaches as Form1, so the editor's
        ' calls to caricaParole and ComboBox1 act on this form.
        f = Global.TestDiBattitura.My.MyProject.Forms.Form1
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        File.WriteAllText("input.txt", listaOriginale)
    End Sub

    Private Function Parole() As String()
        ' Splitting on single spaces only gives the right count if the sentence has exactly one
        ' space between words.
        Return f.RichTextBox1.Text.Split(" "c)
    End Function

    ' Types the text one character at a time, as the keyboard does.
    Private Sub Scrivi(testo As String)
        ' Each prefix is set in turn, from one character up to the whole text, so the form goes
        ' through every intermediate state, as it would with keystrokes.
        For i As Integer = 1 To testo.Length
            f.TextBox1.Text = testo.Substring(0, i)
        Next
    End Sub

    <Fact>
    Public Sub AllAvvioLaFraseHaDieciParoleDellaLista()
        Dim lista() As String = File.ReadAllLines("input.txt").Skip(1).ToArray()
        ' With the default list, the sentence has 10 words and Label1 shows that count.
        Assert.Equal(10, Parole().Length)
        Assert.All(Parole(), Sub(p) Assert.Contains(p, lista))
        Assert.Equal("10", f.Label1.Text)
    End Sub

    <Fact>
    Public Sub LaBarraSegueIlPrefissoCorrettoFinoAlRisultato()
        Dim frase As String = f.RichTextBox1.Text
        Scrivi(frase.Substring(0, 5))
        Dim valore As Integer = f.ProgressBar1.Value
        ' Five correct characters must move the bar above 0 but not to the end.
        Assert.InRange(valore, 1, 99)
        ' A wrong character after the correct prefix leaves the bar where it was.
        f.TextBox1.Text = frase.Substring(0, 5) + "#"
        Assert.Equal(valore, f.ProgressBar1.Value)

        Scrivi(frase)
        Assert.Equal(f.ProgressBar1.Maximum, f.ProgressBar1.Value)
        Assert.Equal("Text entered correctly", f.TextBox1.Text)
        Assert.StartsWith("Time: ", f.Label4.Text)
        Assert.Matches("^WPM: \d+$", f.Label2.Text)
    End Sub

    <Fact>
    Public Sub RiavviaDaUnaNuovaFraseESvuotaIRisultati()
        Dim frase As String = f.RichTextBox1.Text
        Scrivi(frase)
        f.Button1.PerformClick()
        Assert.NotEqual(frase, f.RichTextBox1.Text)
        Assert.Equal("", f.TextBox1.Text)
        Assert.Equal("", f.Label2.Text)
        Assert.Equal("", f.Label4.Text)
        Assert.Equal(0, f.ProgressBar1.Value)
    End Sub

    <Fact>
    Public Sub ImpostazioniMostraENascondeIComandi()
        f.Button7.PerformClick()
        Assert.True(f.Button6.Visible)
        Assert.True(f.ComboBox1.Visible)
        ' The first click shows the settings and makes the form 487 high; the second click hides
        ' them and sets it back to 350.
        Assert.Equal(487, f.Height)
        f.Button7.PerformClick()
        Assert.False(f.Button6.Visible)
        Assert.False(f.ComboBox1.Visible)
        Assert.Equal(350, f.Height)
    End Sub

    <Fact>
    Public Sub IlNumeroDiParoleCambiaTraUnoECento()
        f.Button7.PerformClick()
        ' Each pair is a button and the count expected after clicking it. From 10: Button2 gives
        ' 9, Button3 gives 10, Button4 gives 1, and Button2 at 1 stays at 1. Button5 then adds ten
        ' each time from 1 up to 91, stops at 100, and Button3 at 100 stays at 100.
        Dim attesi = {(f.Button2, 9), (f.Button3, 10), (f.Button4, 1), (f.Button2, 1),
                      (f.Button5, 11), (f.Button5, 21), (f.Button5, 31), (f.Button5, 41), (f.Button5, 51),
                      (f.Button5, 61), (f.Button5, 71), (f.Button5, 81), (f.Button5, 91), (f.Button5, 100), (f.Button3, 100)}
        For Each passo In attesi
            passo.Item1.PerformClick()
            Assert.Equal(CStr(passo.Item2), f.Label1.Text)
            Assert.Equal(passo.Item2, Parole().Length)
        Next
    End Sub

    <Fact>
    Public Sub ItalianoTraduceITesti()
        f.ComboBox1.SelectedIndex = 0
        Assert.Equal("Test di battitura", f.Text)
        Assert.Equal("Riavvia", f.Button1.Text)
        Assert.Equal("Numero di Parole:", f.Label3.Text)
        Scrivi(f.RichTextBox1.Text)
        Assert.Equal("Testo inserito correttamente", f.TextBox1.Text)
        Assert.Matches("^Parole al Minuto: \d+$", f.Label2.Text)

        ' Changing the language with text in the box starts the clock only at the first key.
        f.ComboBox1.SelectedIndex = 1
        ' Waiting a second and then requiring a time under 1 shows that the clock did not start at
        ' the language change.
        Threading.Thread.Sleep(1000)
        Scrivi(f.RichTextBox1.Text)
        ' Substring(6) skips the six characters of "Time: ", and Val reads the number that
        ' follows.
        Assert.InRange(Val(f.Label4.Text.Substring(6)), 0, 0.99)
    End Sub

    <Fact>
    Public Sub LaListaSalvataDaModificaParoleFaLaFrase()
        f.Button7.PerformClick()
        f.Button6.PerformClick()
        Dim editor As Parole = Global.TestDiBattitura.My.MyProject.Forms.Parole
        Assert.Equal(File.ReadAllLines("input.txt").Skip(1), editor.TextBox1.Lines)
        ' The blank line is dropped by the save filter, so three words are written.
        editor.TextBox1.Text = "uno" + vbCrLf + vbCrLf + "due" + vbCrLf + "tre"
        ' Text is put in the typing box before saving, so the later timing check covers the save
        ' that clears it.
        f.TextBox1.Text = "x"
        editor.Button1.PerformClick()
        Assert.Equal({"3", "uno", "due", "tre"}, File.ReadAllLines("input.txt"))
        Assert.All(Parole(), Sub(p) Assert.Contains(p, {"uno", "due", "tre"}))
        ' A successful save closes the editor, which disposes it.
        Assert.True(editor.IsDisposed)
        ' The clock starts at the first key, not at the save that cleared the box.
        Threading.Thread.Sleep(1000)
        Scrivi(f.RichTextBox1.Text)
        Assert.InRange(Val(f.Label4.Text.Substring(6)), 0, 0.99)
    End Sub

    <Fact>
    Public Sub UnaListaVuotaNonESalvata()
        f.Button7.PerformClick()
        f.Button6.PerformClick()
        Dim editor As Parole = Global.TestDiBattitura.My.MyProject.Forms.Parole
        ' Every line is empty after Trim, so nothing is saved; the English message shows that
        ' ComboBox1 is still at index 1.
        editor.TextBox1.Text = vbCrLf + " " + vbCrLf
        editor.Button1.PerformClick()
        Assert.Equal(listaOriginale, File.ReadAllText("input.txt"))
        Assert.Equal("No words: the list was not saved.", editor.Label1.Text)
        ' A refused save leaves the editor open, so the test closes it.
        editor.Close()
    End Sub
End Class
