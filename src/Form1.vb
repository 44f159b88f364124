' A typing-speed test: a target of random words, drawn from a list read at load, is shown in
' RichTextBox1, and each edit of TextBox1 is checked as a prefix of it. The correct part turns
' green, the wrong part red and the rest white, while a progress bar tracks the share typed. The
' clock starts on the first change after a round is drawn and stops when the typed text equals the
' target, which then shows the time and words per minute. Restart, the length buttons and the
' language choice all go through setup, which reads frase, so the list must be loaded first.
' Labels follow ComboBox1: index 0 is Italian and index 1 is English.
Option Explicit On
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Untyped: tempoIniziale holds the DateAndTime.Timer seconds at the first edit, and firstTime
    ''' stays 1 until that edit starts the clock, then becomes 0.
    ''' </summary>
    Dim tempoIniziale, firstTime
    Dim tempoTotale As Double = 0
    ''' <summary>
    ''' Index 0 is never filled or picked; the words sit at 1 to the count given on the first line
    ''' of input.txt.
    ''' </summary>
    Dim frase() As String
    ''' <summary>
    ''' Share of the target typed correctly, from 0 to 1; it keeps its last value while the typed
    ''' text is wrong.
    ''' </summary>
    Dim percentualeScrittura As Double
    Dim finito As Boolean
    Dim commessoErrore As Boolean
    ''' <summary>
    ''' Number of words in each target, kept between 1 and 100 by the four length buttons.
    ''' </summary>
    Dim lunghezzaMassimaFrase As Integer = 10
    ''' <summary>
    ''' Length of TextBox1's text the last time it was a prefix of the target; the green span ends
    ''' here and the red span starts here.
    ''' </summary>
    Dim caratteriScrittiCorrettamente
    Dim crono As Integer = 0
    Dim paroleCaricate As Boolean = False
    Dim impostazioni As Boolean = False
    ''' <summary>
    ''' Character count of the target, spaces included, used by the WPM formula.
    ''' </summary>
    Dim lunghezzaFrase As Integer

    ''' <summary>
    ''' Fills frase from input.txt, then draws the first round.
    ''' </summary>
    Public Sub caricaParole()
        ' This is set before reset so ComboBox1_SelectedIndexChanged skips reset while frase is
        ' not yet loaded, as when Form1_Load sets SelectedIndex.
        paroleCaricate = True
        Dim stringa As String
        Dim cont As Integer = 1
        ' The relative path resolves against the working directory; the first line is the word
        ' count, parsed with Val so a non-numeric line gives 0, and each later line is one word.
        Dim sr As StreamReader = New _
           StreamReader("input.txt")
        Dim lunghezzaArray As Integer = CInt(Val(sr.ReadLine()))
        ' ReDim with n gives indexes 0 to n, so n words fit at 1 to n because cont starts at 1.
        ReDim frase(lunghezzaArray)
        stringa = sr.ReadLine()
        Do While stringa IsNot Nothing
            frase(cont) = stringa
            stringa = sr.ReadLine()
            cont = cont + 1
        Loop
        sr.Close()
        reset()
    End Sub

    Private Sub setup()

        Select Case ComboBox1.SelectedIndex
            Case 0
                Me.Text = "Test di battitura"
                Button1.Text = "Riavvia"
                Button6.Text = "Modifica Parole"
                Label5.Text = "Language"
                Button7.Text = "Impostazioni"
            Case 1
                Me.Text = "Typing Test"
                Button1.Text = "Restart"
                Button6.Text = "Edit Wordlist"
                Label5.Text = "Language"
                Button7.Text = "Settings"
        End Select

        finito = False
        crono = 0
        TextBox1.Select()
        Select Case ComboBox1.SelectedIndex
            Case 0
                Label3.Text = "Numero di Parole:"
            Case 1
                Label3.Text = "   Words:"
        End Select

        Label4.Text = ""
        ' Marks the clock as not started, so the next edit of TextBox1 records tempoIniziale.
        firstTime = 1
        caratteriScrittiCorrettamente = 0
        Label1.Text = CType(lunghezzaMassimaFrase, String)
        Dim lunghezzaArray As Integer = frase.Length
        Dim rnd = New Random()
        ' Clearing a non-empty box raises TextBox1_TextChanged, which sees firstTime = 1 and
        ' starts the clock at once; reset therefore runs setup twice, so the second pass finds the
        ' box already empty, raises no event and leaves firstTime at 1.
        TextBox1.Text = ""
        RichTextBox1.Text = ""
        For i As Integer = 1 To lunghezzaMassimaFrase Step 1
            ' Random.Next excludes its upper bound, so picks range over 1 to frase.Length - 1 and
            ' skip slot 0; words may repeat.
            RichTextBox1.Text = RichTextBox1.Text + frase(rnd.Next(1, lunghezzaArray))
            ' Spaces go only between words, so 10 words give 9 spaces and no trailing space to
            ' type.
            If Not i = lunghezzaMassimaFrase Then
                RichTextBox1.Text = RichTextBox1.Text + " "
            End If
        Next
        Label2.Text = ""
        lunghezzaFrase = (Len(RichTextBox1.Text))
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.RichTextBox1.Font = New System.Drawing.Font(RichTextBox1.Font.FontFamily, RichTextBox1.Font.Size + 2.0F, RichTextBox1.Font.Style)
        ' Setting SelectedIndex raises ComboBox1_SelectedIndexChanged, which does nothing yet
        ' because paroleCaricate is still False.
        ComboBox1.SelectedIndex = 1
        Button6.Hide()
        Button2.Hide()
        Button3.Hide()
        Button4.Hide()
        Button5.Hide()
        Label1.Hide()
        Label3.Hide()
        Label5.Hide()
        ComboBox1.Hide()
        ' Equal minimum and maximum sizes fix the window size; the settings view switches to a
        ' taller fixed size.
        MaximumSize = New System.Drawing.Size(615, 350)
        MinimumSize = New System.Drawing.Size(615, 350)
        Me.Size = New System.Drawing.Size(615, 350)
        ' caricaParole already ends in reset, so this setup only draws a fresh target; TextBox1 is
        ' empty, so no event fires and the clock stays unstarted.
        caricaParole()
        setup()
    End Sub

    Sub reset()
        setup()
        setup()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        reset()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Each length button moves the word count by 1 or 10, clamps it to 1..100 and starts a new
        ' round.
        lunghezzaMassimaFrase -= 10
        If (lunghezzaMassimaFrase < 1) Then
            lunghezzaMassimaFrase = 1
        End If
        reset()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        lunghezzaMassimaFrase -= 1
        If (lunghezzaMassimaFrase < 1) Then
            lunghezzaMassimaFrase = 1
        End If
        reset()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        lunghezzaMassimaFrase += 1
        If (lunghezzaMassimaFrase > 100) Then
            lunghezzaMassimaFrase = 100
        End If
        reset()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        lunghezzaMassimaFrase += 10
        If (lunghezzaMassimaFrase > 100) Then
            lunghezzaMassimaFrase = 100
        End If
        reset()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        'cambia parole
        Parole.Show()
    End Sub

    ''' <summary>
    ''' Resetting rewrites every label in the newly chosen language and draws a new target.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If (paroleCaricate = True) Then
            reset()
        End If
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' impostazioni records whether the settings controls are showing; each click flips it and
        ' swaps between the 350 and 487 pixel heights.
        If impostazioni = True Then
            Button6.Hide()
            Button2.Hide()
            Button3.Hide()
            Button4.Hide()
            Button5.Hide()
            Label1.Hide()
            Label3.Hide()
            Label5.Hide()
            ComboBox1.Hide()
            MaximumSize = New System.Drawing.Size(615, 350)
            MinimumSize = New System.Drawing.Size(615, 350)
            Me.Size = New System.Drawing.Size(615, 350)
            impostazioni = False
        Else
            Button6.Show()
            Button2.Show()
            Button3.Show()
            Button4.Show()
            Button5.Show()
            Label1.Show()
            Label3.Show()
            Label5.Show()
            ComboBox1.Show()
            MaximumSize = New System.Drawing.Size(615, 487)
            MinimumSize = New System.Drawing.Size(615, 487)
            Me.Size = New System.Drawing.Size(615, 487)
            impostazioni = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If firstTime = 1 Then 'avvio crono
            tempoIniziale = DateAndTime.Timer
            firstTime = 0
        End If

        ' InStr returns 1 only when the target begins with the typed text, so this is a prefix
        ' test; an empty box also returns 1 and counts as correct.
        If InStr(1, RichTextBox1.Text, TextBox1.Text) <> 1 Then 'errore nella scrittura
            commessoErrore = True
        Else
            commessoErrore = False
        End If


        ' Example: with target "casa rossa" (10 characters), typing "casa " gives a share of 0.5
        ' and 5 correct characters; typing "casa x" fails the test, both values stay, and the
        ' steps below color 5 characters green, 1 red from index 5 and 4 white from index 6.
        If Not commessoErrore Then 'imposta percentuale di scrittura
            percentualeScrittura = Len(TextBox1.Text) / Len(RichTextBox1.Text)
            caratteriScrittiCorrettamente = Len(TextBox1.Text)
        End If
        ' The share is scaled to the bar's Maximum and capped there.
        Dim valoreProgressBar As Integer = CType(ProgressBar1.Maximum * percentualeScrittura, Integer)
        If valoreProgressBar > ProgressBar1.Maximum Or finito Then
            valoreProgressBar = ProgressBar1.Maximum
        End If
        If Not finito Then
            ProgressBar1.Value = valoreProgressBar

            RichTextBox1.SelectionStart = 0
            RichTextBox1.SelectionLength = CInt(caratteriScrittiCorrettamente)
            RichTextBox1.SelectionBackColor = Color.LightGreen

            RichTextBox1.SelectionStart = CInt(caratteriScrittiCorrettamente)
            ' After an error, deleting below the last correct length while still wrong makes this
            ' negative, so the red span is then empty.
            If Len(TextBox1.Text) - caratteriScrittiCorrettamente < 0 Then
                RichTextBox1.SelectionLength = 0
            Else
                RichTextBox1.SelectionLength = CInt(Len(TextBox1.Text) - caratteriScrittiCorrettamente)
            End If
            RichTextBox1.SelectionBackColor = Color.Red

            RichTextBox1.SelectionStart = Len(TextBox1.Text)
            ' Typed text longer than the target leaves no untyped part to whiten.
            If (Len(RichTextBox1.Text) - Len(TextBox1.Text)) < 0 Then
                RichTextBox1.SelectionLength = 0
            Else
                RichTextBox1.SelectionLength = Len(RichTextBox1.Text) - Len(TextBox1.Text)
            End If
            RichTextBox1.SelectionBackColor = Color.White
        End If

        ' finito is set before TextBox1 is overwritten with the success message, because that
        ' assignment raises this handler again; the message fails the prefix test, but finito
        ' skips the recoloring, so the green result stays.
        If TextBox1.Text = RichTextBox1.Text Then 'imposta tempo totale e ferma crono
            tempoTotale = DateAndTime.Timer - CType(tempoIniziale, Double)
            finito = True
            Select Case ComboBox1.SelectedIndex
                Case 0
                    ' "#.##" keeps at most two decimals and drops a leading zero, so 0.75 s shows
                    ' as ".75".
                    Label4.Text = "Tempo: " + (tempoTotale.ToString("#.##"))
                Case 1
                    Label4.Text = "Time: " + (tempoTotale.ToString("#.##"))
            End Select
            Select Case ComboBox1.SelectedIndex
                Case 0
                    TextBox1.Text = "Testo inserito correttamente"
                Case 1
                    TextBox1.Text = "Text entered correctly"
            End Select
            RichTextBox1.BackColor = Color.White
            ' Every 5 characters, spaces included, count as one word. For example, 300 characters
            ' in 60 s gives 300 / 5 / 1 = 60 WPM.
            ' A target entered in one change, such as a paste, can measure no time: WPM is then 0.
            Dim paroleAlMinuto As Integer = If(tempoTotale > 0, CType(lunghezzaFrase / 5 / (tempoTotale / 60), Integer), 0)
            Label2.Text = "WPM: " + CType(paroleAlMinuto, String)
            Select Case ComboBox1.SelectedIndex
                Case 0
                    Label2.Text = "Parole al Minuto: " + CType(paroleAlMinuto, String)
                Case 1
                    Label2.Text = "WPM: " + CType(paroleAlMinuto, String)
            End Select
        End If
    End Sub
End Class
