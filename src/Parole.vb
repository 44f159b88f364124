Imports System.IO

Public Class Parole

    Private Sub Parole_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case Form1.ComboBox1.SelectedIndex
            Case 0
                Me.Text = "Modifica Parole"
                Button1.Text = "Salva"
            Case 1
                Me.Text = "Edit Wordlist"
                Button1.Text = "Save"
        End Select
        ' The first line of input.txt holds the word count, so only the words are shown.
        TextBox1.Lines = File.ReadAllLines("input.txt").Skip(1).ToArray()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim parole() As String = TextBox1.Lines.Where(Function(p) p.Trim() <> "").ToArray()
        ' An empty list is not saved: setup needs at least one word for the sentence.
        If parole.Length = 0 Then
            Select Case Form1.ComboBox1.SelectedIndex
                Case 0
                    Label1.Text = "Nessuna parola: la lista non è stata salvata."
                Case 1
                    Label1.Text = "No words: the list was not saved."
            End Select
            Exit Sub
        End If
        ' Same format that caricaParole reads: the word count, then one word per line.
        File.WriteAllLines("input.txt", {CStr(parole.Length)}.Concat(parole))
        Form1.caricaParole()
        Me.Close()
    End Sub
End Class
