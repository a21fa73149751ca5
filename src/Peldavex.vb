''' <summary>
''' Plays a scripted picture story from ktScript.kts. StartManga loads every script line into
''' Script, adds each title to Form1.ComboBox1 and binds the six picture boxes. SearchManga then
''' finds a chosen title and hands control to MangaPhase, which runs commands from there until a
''' "%end" line. Each command reads its arguments from the lines after it, and placed images fill
''' Cel slots in order through CelNo. All pacing happens on the UI thread: Wait and the %next loop
''' pump Application.DoEvents, and the public nextStep flag ends a %next pause.
''' </summary>
Module Peldavex
    Public Cel(6) As PictureBox
    ''' <summary>
    ''' Counts the cels placed since the last %basepic; it is incremented before use, so the first
    ''' placement goes to Cel(1).
    ''' </summary>
    Private CelNo As Byte = 0
    Public AnimeCelNo As Byte = 0
    Public nextStep As Boolean = False

    Dim SCRIPTMax As Integer
    Dim Script(5000) As String
    Dim StartPosition As Integer = 0

    Sub StartManga()
        Dim st As New System.IO.StreamReader("ktScript.kts", System.Text.Encoding.Default)

        Dim index As Integer = 0
        Do
            Dim scriptLine As String = st.ReadLine()
            ' The line after "%title" holds the title text, which is stored in Script and also
            ' added to the combo box, so marker and title sit at consecutive indexes.
            If scriptLine.ToLower.StartsWith("%title") Then
                Script(index) = scriptLine
                index += 1
                scriptLine = st.ReadLine
                Form1.ComboBox1.Items.Add(scriptLine)
            End If
            Script(index) = scriptLine
            index += 1
        Loop Until st.EndOfStream
        st.Close()
        ' SCRIPTMax is the last filled index of Script.
        SCRIPTMax = index - 1


        Cel(1) = Form1.pic1
        Cel(2) = Form1.pic2
        Cel(3) = Form1.pic3
        Cel(4) = Form1.pic4
        Cel(5) = Form1.pic5
        Cel(6) = Form1.pic6

    End Sub

    Public Sub SearchManga(ByVal Sp As String)
        ' -1 means no line matched.
        StartPosition = -1
        Form1.ComboBox1.SelectedIndex = 0

        ' The whole script is scanned, so the last match wins. StartPosition is set one line
        ' before the match, at the "%title" marker, so that MangaPhase sets Label1 first: a title
        ' at index 1 gives a start of 0.
        For i As Integer = 0 To SCRIPTMax
            If Script(i) = Sp Then
                StartPosition = i - 1
            End If
        Next
        If StartPosition < 0 Then
            Exit Sub
        End If
        MangaPhase()
    End Sub

    Sub MangaPhase()
        Dim i As Integer = StartPosition
        ' This test is case-sensitive, while command dispatch lowercases the line.
        Do Until Script(i) = "%end"

            ' Each case moves i onto its last argument, and the i += 1 at the end of the loop then
            ' steps onto the next command.
            Select Case Script(i).ToLower
                Case "%title"
                    i += 1
                    Form1.Label1.Text = "【" + Script(i) + "】"
                Case "%basepic"
                    CelNo = 0
                    For ii As Byte = 1 To 6
                        If Cel(ii).Image IsNot Nothing Then Cel(ii).Image.Dispose()
                        Cel(ii).Image = Nothing

                        ' Cels are hidden by moving them off to x = 1000.
                        Cel(ii).Location = New Point(1000, 0)
                    Next
                    Form1.Timer1.Enabled = False
                    i += 1
                    ' The previous base image is disposed only after picBase holds the new one.
                    Dim oldBase As Image = Form1.picBase.Image
                    Form1.picBase.Image = System.Drawing.Image.FromFile(Script(i))
                    If oldBase IsNot Nothing Then oldBase.Dispose()
                Case "%wait"
                    i += 1
                    Wait(Script(i))
                Case "%put"
                    ' Script coordinates are relative to picBase.
                    Dim x0 As Integer = CInt(Script(i + 1)) + Form1.picBase.Left
                    Dim y0 As Integer = CInt(Script(i + 2)) + Form1.picBase.Top
                    i += 3
                    CelNo += 1
                    Cel(CelNo).Location = New Point(x0, y0)
                    Cel(CelNo).Image = System.Drawing.Image.FromFile(Script(i))
                    Cel(CelNo).Visible = True
                Case "%next"
                    Form1.Button1.Enabled = True
                    Form1.Button1.Focus()
                    ' Loops, handling messages, until nextStep becomes True, then resets the flag
                    ' so the next %next waits again.
                    While nextStep = False
                        Application.DoEvents()
                    End While
                    nextStep = False
                    Form1.Button1.Enabled = False
                Case "%animation"
                    Dim x0 As Integer = CInt(Script(i + 1)) + Form1.picBase.Left
                    Dim y0 As Integer = CInt(Script(i + 2)) + Form1.picBase.Top
                    i += 3
                    CelNo += 1
                    Cel(CelNo).Location = New Point(x0, y0)
                    Cel(CelNo).Image = System.Drawing.Image.FromFile(Script(i))

                    i += 1

                    AnimeCelNo = CelNo
                    ' The script value is in hundredths of a second, so 5 gives a 50 ms interval.
                    Form1.Timer1.Interval = CInt(Script(i)) * 10
                    Form1.Timer1.Enabled = True

                Case "%wiperight"
                    Dim x0 As Integer = Form1.picBase.Width
                    Dim y0 As Integer = CInt(Script(i + 1)) + Form1.picBase.Top
                    Dim speed As Integer = CInt(Script(i + 2))
                    i += 3
                    CelNo += 1
                    Cel(CelNo).Location = New Point(x0, y0)
                    Cel(CelNo).Image = System.Drawing.Image.FromFile(Script(i))

                    ' Slides the cel left by 10 pixels a step from x0 minus its width down to 0; a
                    ' base 640 wide and a cel 200 wide gives 440, 430, … 0.
                    For ii As Integer = x0 - Cel(CelNo).Width To 0 Step -10
                        Cel(CelNo).Location = New Point(ii, y0)
                        Wait(speed)
                    Next

                Case "%wipeleft"
                    Dim y0 As Integer = CInt(Script(i + 1)) + Form1.picBase.Top
                    Dim speed As Integer = CInt(Script(i + 2))
                    i += 3
                    CelNo += 1
                    Cel(CelNo).Location = New Point(Form1.picBase.Left, y0)
                    Cel(CelNo).Image = System.Drawing.Image.FromFile(Script(i))

                    For ii As Integer = Form1.picBase.Left To Form1.picBase.Width - Cel(CelNo).Width Step 10
                        Cel(CelNo).Location = New Point(ii, y0)
                        Wait(speed)
                    Next

            End Select

            i += 1
        Loop
    End Sub

    Sub Wait(ByVal W As Integer)
        ' Each unit of W is ten 10 ms sleeps, so Wait(3) pauses about 300 ms plus the time spent
        ' handling messages.
        For i As Integer = 1 To W * 10
            System.Threading.Thread.Sleep(10)
            Application.DoEvents()
        Next
    End Sub

End Module
