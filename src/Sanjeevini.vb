''' <summary>
''' Runs a Windows Forms window that lists coded entries from four semicolon-separated tables, shows
''' the card image for a chosen code and plays a queue of card images one after another.
''' Read_Sanjeevini fills the DS, BPS, SSC and SSCcomb arrays once at load, and the list buttons
''' then fill ListBox1 from them in the current language. A code reaches TextBox1 in one of two
''' ways: by a double-click, or by pressing on a list item and releasing over the text box, with
''' dragactive and dragdropelement carrying the code between the two mouse events. The start button
''' expands SSC codes into their BP and DS components and drops repeats. It then shows each card for
''' 151 timer ticks, and the stop button can end the run early through interrupter.
''' </summary>
Public Class Sanjeevini
    ' The settings SANJEEVINIPFAD and MGAPFAD point the two folders elsewhere, ending in a slash.
    Dim Sanjeevinipfad As String = If(Environ("SANJEEVINIPFAD"), "C:\Sanjeevini\cards\")
    Dim MGApfad As String = If(Environ("MGAPFAD"), "C:\Sanjeevini\MGA-Cards\")
    Dim mga As Boolean = False
    ''' <summary>
    ''' Rows of DS.csv from row 1: column 0 holds the English name, column 1 the German name and
    ''' column 2 the code.
    ''' </summary>
    Dim DS(300, 5) As String
    ''' <summary>
    ''' Rows of SSC.csv, laid out like DS, with the codes it is made of in columns 4 onward up to
    ''' the first empty column.
    ''' </summary>
    Dim SSC(100, 100) As String
    ''' <summary>
    ''' Rows of SSCcombinations.csv, laid out like SSC; it has twice as many rows.
    ''' </summary>
    Dim SSCcomb(200, 100) As String
    ''' <summary>
    ''' Rows of BPS.csv, laid out like DS.
    ''' </summary>
    Dim BPS(200, 5) As String
    ''' <summary>
    ''' Ticks counted by timer_tick since the current card was shown, reset to 0 for each card.
    ''' </summary>
    Dim counter As Integer
    ''' <summary>
    ''' Either "english" or "deutsch"; every branch that reads it treats any value other than
    ''' "deutsch" as English.
    ''' </summary>
    Public language As String = "english"
    ''' <summary>
    ''' Code taken from the list item on mouse down and appended to TextBox1 on a release over it.
    ''' </summary>
    Public dragdropelement As String
    Public dragactive As Boolean = False
    ''' <summary>
    ''' Set by the stop button and checked by the playback loop and timer_tick.
    ''' </summary>
    Public interrupter As Boolean

    Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Long, ByVal LCType As Long, ByVal lpLCData As String, ByVal cchData As Long) As Long

    ''' <summary>
    ''' Loads each file into its array one line per row, starting at row 1, with each field in the
    ''' column of its position. Row 0 stays empty because every reader starts at row 1, and readers
    ''' stop at the first row whose column 0 is empty. All four files use file number 1, so each one
    ''' is closed before the next is opened.
    ''' </summary>
    Sub Read_Sanjeevini()

        Dim i As Integer
        Dim y As Integer
        Dim file As String
        Dim linesarray(100) As String

        file = Sanjeevinipfad & "DS.csv"
        FileOpen(1, file, OpenMode.Input)

        i = 1

        Do While Not EOF(1)

            linesarray = Split(LineInput(1), ";")
            For y = 0 To UBound(linesarray)
                DS(i, y) = linesarray(y)
            Next y
            i = i + 1

        Loop

        FileClose(1)

        file = Sanjeevinipfad & "BPS.csv"
        FileOpen(1, file, OpenMode.Input)

        i = 1

        Do While Not EOF(1)

            linesarray = Split(LineInput(1), ";")
            For y = 0 To UBound(linesarray)
                BPS(i, y) = linesarray(y)
            Next y
            i = i + 1

        Loop
        FileClose(1)


        file = Sanjeevinipfad & "SSC.csv"
        FileOpen(1, file, OpenMode.Input)

        i = 1

        Do While Not EOF(1)

            linesarray = Split(LineInput(1), ";")
            For y = 0 To UBound(linesarray)
                SSC(i, y) = linesarray(y)
            Next y
            i = i + 1

        Loop
        FileClose(1)

        file = Sanjeevinipfad & "SSCcombinations.csv"
        FileOpen(1, file, OpenMode.Input)

        i = 1

        Do While Not EOF(1)

            linesarray = Split(LineInput(1), ";")
            For y = 0 To UBound(linesarray)
                SSCcomb(i, y) = linesarray(y)
            Next y
            i = i + 1

        Loop
        FileClose(1)


    End Sub

    ''' <summary>
    ''' Empties the code queue, clears PictureBox6's image location and returns PictureBox1 to the
    ''' resting image BPS000.jpg, which other handlers also show between cards.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox1.Text = ""
        PictureBox6.ImageLocation = ""
        PictureBox1.ImageLocation = Sanjeevinipfad & "BPS000.jpg"
    End Sub

    Private Sub Sanjeevini_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The arrays must be filled before any list button is used, so loading comes first.
        Read_Sanjeevini()
        language = "english"
        ' A culture other than en or de keeps the English default set just above.
        If System.Globalization.CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "en" Then
            language = "english"
        End If
        If System.Globalization.CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "de" Then
            language = "deutsch"
        End If

        PictureBox4.ImageLocation = Sanjeevinipfad & "uk.gif"
        PictureBox3.ImageLocation = Sanjeevinipfad & "d.gif"
        PictureBox2.ImageLocation = Sanjeevinipfad & "hanuman.jpg"
        set_language()
        PictureBox1.ImageLocation = Sanjeevinipfad & "BPS000.jpg"
        ' Lets files be dropped on PictureBox6; pb_DragEnter and pb_DragDrop handle them.
        PictureBox6.AllowDrop = True


    End Sub

    ''' <summary>
    ''' Only these four captions follow the language. A list already in ListBox1 keeps its old names
    ''' until a list button rebuilds it, because each button reads language at click time.
    ''' </summary>
    Sub set_language()

        If language = "deutsch" Then

            Button1.Text = "löschen"
            Button4.Text = "Indikationen"
            Button12.Text = "Papier-Zeuge"
            Button15.Text = "Hilfe"

        Else

            Button1.Text = "clear"
            Button4.Text = "Indications"
            Button12.Text = "Paper witness"
            Button15.Text = "Help"

        End If

        Me.Refresh()

    End Sub


    ''' <summary>
    ''' Lists the SSC rows as code, then name.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        PictureBox1.ImageLocation = Sanjeevinipfad & "BPS000.jpg"
        Dim i As Integer
        Dim Kind As Integer
        ' Kind picks the name column: 1 for the German name, 0 for the English one.
        If language = "deutsch" Then
            Kind = 1
        Else
            Kind = 0
        End If

        ' Sorted is not reset here, so after another list has set it, these items come out sorted
        ' as well.
        ListBox1.Items.Clear()
        ListBox1.MultiColumn = False
        ListBox1.ScrollAlwaysVisible = True
        i = 1
        Do While Not SSC(i, 0) = ""
            ListBox1.Items.Add(SSC(i, 2) & " - " & SSC(i, Kind))

            i = i + 1
        Loop

    End Sub

    ''' <summary>
    ''' Lists the SSC rows and the combination rows together as code, then name, sorted.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        PictureBox1.ImageLocation = Sanjeevinipfad & "BPS000.jpg"
        Dim i As Integer
        Dim Kind As Integer
        If language = "deutsch" Then
            Kind = 1
        Else
            Kind = 0
        End If

        ListBox1.Items.Clear()
        ListBox1.MultiColumn = False
        ListBox1.ScrollAlwaysVisible = True
        i = 1
        Do While Not SSC(i, 0) = ""
            ListBox1.Items.Add(SSC(i, 2) & "  - " & SSC(i, Kind))

            i = i + 1
        Loop

        i = 1
        Do While Not SSCcomb(i, 0) = ""
            ' A five-character code gets one more space before the dash. Treatmentfinder still
            ' returns five characters, because it drops a space in sixth place: "SSC12  - name"
            ' gives "SSC12".
            If Len(SSCcomb(i, 2)) = 5 Then
                ListBox1.Items.Add(SSCcomb(i, 2) & "  - " & SSCcomb(i, Kind))
            Else
                ListBox1.Items.Add(SSCcomb(i, 2) & " - " & SSCcomb(i, Kind))
            End If

            i = i + 1
        Loop

        ' Setting Sorted sorts the items already added and keeps later ones in order.
        ListBox1.Sorted = True

    End Sub

    ''' <summary>
    ''' Lists SSC and combination rows name first, so Treatmentfinder must find the code at the end
    ''' of each item.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        PictureBox1.ImageLocation = Sanjeevinipfad & "BPS000.jpg"
        Dim i As Integer
        Dim Kind As Integer
        If language = "deutsch" Then
            Kind = 1
        Else
            Kind = 0
        End If
        ListBox1.Items.Clear()
        ListBox1.MultiColumn = False
        ListBox1.ScrollAlwaysVisible = True
        i = 1
        Do While Not SSC(i, 0) = ""
            ListBox1.Items.Add(SSC(i, Kind) & " - " & SSC(i, 2) & " ")

            i = i + 1
        Loop

        i = 1
        Do While Not SSCcomb(i, 0) = ""
            ' The trailing space puts a five-character code at the start of the last six
            ' characters. For "name - SSC12 ", Treatmentfinder takes "SSC12 " from the end, and
            ' Button10's split on spaces later removes the space.
            If Len(SSCcomb(i, 2)) = 5 Then
                ListBox1.Items.Add(SSCcomb(i, Kind) & " - " & SSCcomb(i, 2) & " ")
            Else
                ListBox1.Items.Add(SSCcomb(i, Kind) & " - " & SSCcomb(i, 2))
            End If
            i = i + 1
        Loop

        ListBox1.Sorted = True

    End Sub

    ''' <summary>
    ''' Lists the DS rows as code, then name, sorted.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click


        PictureBox1.ImageLocation = Sanjeevinipfad & "BPS000.jpg"
        Dim i As Integer
        Dim Kind As Integer
        If language = "deutsch" Then
            Kind = 1
        Else
            Kind = 0
        End If
        ListBox1.Items.Clear()
        ListBox1.MultiColumn = False
        ListBox1.ScrollAlwaysVisible = True
        i = 1
        Do While Not DS(i, 0) = ""
            ListBox1.Items.Add(DS(i, 2) & " - " & DS(i, Kind))

            i = i + 1
        Loop

        ListBox1.Sorted = True
    End Sub

    ''' <summary>
    ''' Lists the BPS rows as code, then name, sorted.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        PictureBox1.ImageLocation = Sanjeevinipfad & "BPS000.jpg"
        Dim i As Integer
        Dim Kind As Integer
        If language = "deutsch" Then
            Kind = 1
        Else
            Kind = 0
        End If
        ListBox1.Items.Clear()
        ListBox1.MultiColumn = False
        ListBox1.ScrollAlwaysVisible = True
        i = 1
        Do While Not BPS(i, 0) = ""
            ListBox1.Items.Add(BPS(i, 2) & " - " & BPS(i, Kind))

            i = i + 1
        Loop

        ListBox1.Sorted = True

    End Sub

    ''' <summary>
    ''' Lists the DS rows name first, so Treatmentfinder reads the five-character DS code from the
    ''' end.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        PictureBox1.ImageLocation = Sanjeevinipfad & "BPS000.jpg"
        Dim i As Integer
        Dim Kind As Integer
        If language = "deutsch" Then
            Kind = 1
        Else
            Kind = 0
        End If
        ListBox1.Items.Clear()
        ListBox1.MultiColumn = False
        ListBox1.ScrollAlwaysVisible = True
        i = 1
        Do While Not DS(i, 0) = ""
            ListBox1.Items.Add(DS(i, Kind) & " - " & DS(i, 2))

            i = i + 1
        Loop

        ListBox1.Sorted = True

    End Sub

    ''' <summary>
    ''' Lists the BPS rows name first, so Treatmentfinder reads the six-character BP code from the
    ''' end.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        PictureBox1.ImageLocation = Sanjeevinipfad & "BPS000.jpg"
        Dim i As Integer
        Dim Kind As Integer
        If language = "deutsch" Then
            Kind = 1
        Else
            Kind = 0
        End If
        ListBox1.Items.Clear()
        ListBox1.MultiColumn = False
        ListBox1.ScrollAlwaysVisible = True
        i = 1
        Do While Not BPS(i, 0) = ""
            ListBox1.Items.Add(BPS(i, Kind) & " - " & BPS(i, 2))

            i = i + 1
        Loop

        ListBox1.Sorted = True

    End Sub


    ''' <summary>
    ''' Runs on mouse down, not on a drop. It previews the card of a BP or DS item, then starts the
    ''' press-and-release transfer that textbox1_mausup completes. With nothing selected,
    ''' SelectedItem is Nothing, the ToString call throws, and the empty Catch leaves everything
    ''' unchanged.
    ''' </summary>
    Private Sub ListBox1_Dragdrop(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.MouseDown
        Dim x As String

        Try
            x = Treatmentfinder(ListBox1.SelectedItem.ToString())
            x = Cleanup(x)
            ' Only BP and DS items are previewed, with leading zeros removed to match the image
            ' file names.
            If Mid(x, 1, 2) = "BP" Or Mid(x, 1, 2) = "DS" Then
                PictureBox1.ImageLocation = Sanjeevinipfad & x & ".jpg"

            End If

            Button1.Select()
            ' Under Mono a change of focus keeps the capture, so it is released for the mouse up
            ' over TextBox1.
            ListBox1.Capture = False
            ' The hand cursor marks a pending transfer; either mouse-up handler sets the arrow
            ' back.
            Me.Cursor = Cursors.Hand

            ' The code is stored without Cleanup, so the queue keeps leading zeros; Button10
            ' removes them when it shows each card.
            dragdropelement = ListBox1.SelectedItem.ToString()
            dragdropelement = Treatmentfinder(dragdropelement)
            dragactive = True

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Ends the visible part of a press released on the form, the list or one of these buttons.
    ''' dragactive stays set, so a later release over TextBox1 still appends the stored code.
    ''' </summary>
    Private Sub listbox1_mausup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.MouseUp, ListBox1.MouseUp, Button3.MouseUp, Button2.MouseUp, Button8.MouseUp, Button7.MouseUp, Button5.MouseUp, Button4.MouseUp, Button6.MouseUp, Button1.MouseUp
        ListBox1.Select()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub textbox1_mausup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.MouseUp

        ' Acts only while a press from the list is pending; clearing the flag below stops a second
        ' release from appending again.
        If dragactive = False Then Exit Sub

        TextBox1.Select()
        Me.Cursor = Cursors.Arrow
        ' Codes are separated by spaces because Button10 splits the queue on spaces.
        TextBox1.Text = TextBox1.Text & " " & dragdropelement
        dragdropelement = ""
        dragactive = False
        ListBox1.Select()

    End Sub

    Sub textbox1_click() Handles TextBox1.Click
        Beep()
    End Sub

    ''' <summary>
    ''' Cuts the code out of a list item, whether it stands first or last. A leading SS code takes
    ''' six characters, or five when the sixth is a space; a leading DS takes five and a leading BP
    ''' takes six. Otherwise the same prefixes are looked for at the end: six characters from the
    ''' end for SS and BP, five for DS. Text that matches none of these comes back whole.
    ''' </summary>
    Function Treatmentfinder(ByVal Treatment As String)

        If Mid(Treatment, 1, 2) = "SS" Then
            Treatment = Mid(Treatment, 1, 6)
            If Mid(Treatment, 6, 1) = " " Then
                Treatment = Mid(Treatment, 1, 5)
            End If
        ElseIf Mid(Treatment, 1, 2) = "DS" Then
            Treatment = Mid(Treatment, 1, 5)
        ElseIf Mid(Treatment, 1, 2) = "BP" Then
            Treatment = Mid(Treatment, 1, 6)
        ElseIf Mid(Treatment, Len(Treatment) - 5, 2) = "SS" Then
            Treatment = Mid(Treatment, Len(Treatment) - 5, 6)
        ElseIf Mid(Treatment, Len(Treatment) - 4, 2) = "DS" Then
            Treatment = Mid(Treatment, Len(Treatment) - 4, 5)
        ElseIf Mid(Treatment, Len(Treatment) - 5, 2) = "BP" Then
            Treatment = Mid(Treatment, Len(Treatment) - 5, 6)


        End If

        Return Treatment


    End Function
 
    ''' <summary>
    ''' Appends the selected code at once. The mouse downs of a double-click have already set
    ''' dragactive, so it is cleared here to keep the next release over TextBox1 from adding the
    ''' code a second time.
    ''' </summary>
    Sub listbox1_Doppelclick() Handles ListBox1.MouseDoubleClick, Button9.Click


        Try
            TextBox1.Text = TextBox1.Text & " " & Treatmentfinder(ListBox1.SelectedItem.ToString())
            dragactive = False
            dragdropelement = ""
        Catch
        End Try


    End Sub

    ''' <summary>
    ''' Plays the queued codes as a slide show, then clears the queue.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click


        Dim i As Integer
        Dim x As Integer
        Dim allpicstemp(1000) As String

        ' Repeated spaces give empty entries, which Get_Treatments skips.
        allpicstemp = Split(TextBox1.Text, " ")
        ' Each Get_Treatments call expands one level of SSC codes and keeps BP and DS codes. Each
        ' Remove_SSC call clears repeats, leaving gaps that the next Get_Treatments packs away, so
        ' the result has no gap before its first empty entry.
        allpicstemp = Get_Treatments(allpicstemp)
        allpicstemp = Remove_SSC(allpicstemp)
        allpicstemp = Get_Treatments(allpicstemp)
        allpicstemp = Remove_SSC(allpicstemp)
        allpicstemp = Get_Treatments(allpicstemp)
        allpicstemp = Remove_SSC(allpicstemp)
        allpicstemp = Get_Treatments(allpicstemp)
        allpicstemp = Remove_SSC(allpicstemp)
        allpicstemp = Get_Treatments(allpicstemp)
        allpicstemp = Remove_SSC(allpicstemp)
        allpicstemp = Get_Treatments(allpicstemp)

        ' Reset so that a stop pressed in an earlier run does not end this one.
        interrupter = False

        Button11.Select()


        ' Counts entries up to the first empty one, which relies on the packed array from the last
        ' Get_Treatments.
        i = 0
        Do While Not allpicstemp(i) = ""
            i = i + 1
        Loop

        For x = 0 To i - 1
            If interrupter = True Then Exit For
            PictureBox1.ImageLocation = Sanjeevinipfad & Cleanup(allpicstemp(x)) & ".jpg"
            counter = 0
            ' Shows the share of cards before this one: with four cards the bar reads 0, 25, 50
            ' and 75.
            ProgressBar2.Value = (x * 100 / i)
            ' Waits while timer_tick runs, pumping messages so the timer and the stop button keep
            ' working, until timer_tick turns the timer off.
            Timer.Enabled = True
            Do While Timer.Enabled = True
                Application.DoEvents()
            Loop
            ' Checked again after the wait, so a stop pressed during a card ends the run before
            ' the next card is shown.
            If interrupter = True Then Exit For

        Next

        ProgressBar1.Value = 0
        ProgressBar2.Value = 0
        PictureBox1.ImageLocation = Sanjeevinipfad & "BPS000.jpg"

        TextBox1.Text = ""

    End Sub

    ''' <summary>
    ''' Fills ProgressBar1 as a share of 150 ticks and turns the timer off once counter passes 150,
    ''' which is 151 ticks after the reset to 0. A stop sets counter to 150, so the bar shows 100,
    ''' counter becomes 151 and the timer stops on that same tick.
    ''' </summary>
    Sub timer_tick() Handles Timer.Tick

        If interrupter = True Then counter = 150

        ProgressBar1.Value = (counter * 100 / 150)
        counter = counter + 1
        If counter > 150 Then
            Timer.Enabled = False
            ProgressBar1.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Removes leading zeros after the prefix so that the code matches its image file name:
    ''' "BPS007" becomes "BPS7", "DS012" becomes "DS12" and "SSC05" becomes "SSC5". The checks run
    ''' in sequence, so a second zero is removed after the first.
    ''' </summary>
    Function Cleanup(ByVal x As String)

        If Mid(x, 1, 5) = "BPS00" Then
            x = "BPS" & Mid(x, 6, Len(x) - 5)
        End If

        If Mid(x, 1, 4) = "BPS0" Then
            x = "BPS" & Mid(x, 5, Len(x) - 4)
        End If

        If Mid(x, 1, 4) = "DS00" Then
            x = "DS" & Mid(x, 5, Len(x) - 4)
        End If

        If Mid(x, 1, 3) = "DS0" Then
            x = "DS" & Mid(x, 4, Len(x) - 3)
        End If

        If Mid(x, 1, 4) = "SSC0" Then
            x = "SSC" & Mid(x, 5, Len(x) - 4)
        End If

        Return x

    End Function

    ''' <summary>
    ''' Builds a packed array of 1001 entries from index 0. An SSC code is replaced by its
    ''' components from Get_SSC, BP and DS codes are copied, and empty or other entries are skipped.
    ''' A code with no matching row adds nothing.
    ''' </summary>
    Function Get_Treatments(ByVal Alltreatments As String())

        Dim y As Integer
        Dim x As Integer
        Dim z As Integer
        Dim components As Object
        Dim treatments(1000) As String

        z = 0

        For x = 0 To UBound(Alltreatments)

            If Not Alltreatments(x) = "" Then

                If Mid(Alltreatments(x), 1, 3) = "SSC" Then

                    components = Get_SSC(Alltreatments(x))
                    y = 0

                    Do Until components(y) = ""
                        treatments(z) = components(y)
                        y = y + 1
                        z = z + 1
                    Loop

                End If

                If Mid(Alltreatments(x), 1, 2) = "BP" Or Mid(Alltreatments(x), 1, 2) = "DS" Then
                    treatments(z) = Alltreatments(x)
                    z = z + 1
                End If

            End If
        Next x

        Return treatments
    End Function

    Function Get_SSC(ByVal SSCval As String)

        Dim x As Integer
        Dim y As Integer
        Dim z As Integer
        Dim output As String()
        ReDim output(100)

        y = 0
        ' Components start in column 4, after the two names and the code.
        z = 4

        ' SSCcomb has more rows than SSC, so the loop runs over SSCcomb and SSC is read in its rows.
        For x = 1 To UBound(SSCcomb)
            If x <= UBound(SSC) AndAlso SSCval = SSC(x, 2) Then

                Do Until SSC(x, z) = ""
                    output(y) = SSC(x, z)
                    y = y + 1
                    z = z + 1
                Loop

            End If
            If SSCval = SSCcomb(x, 2) Then

                Do Until SSCcomb(x, z) = ""
                    output(y) = SSCcomb(x, z)
                    y = y + 1
                    z = z + 1
                Loop

            End If

        Next

        Return output

    End Function

    ''' <summary>
    ''' Clears every later repeat of each entry and keeps the first: "BPS12", "DS3", "BPS12" becomes
    ''' "BPS12", "DS3" and a cleared entry. It reads indices up to 1000, as in the arrays
    ''' Get_Treatments returns, and makes about half a million comparisons per call.
    ''' </summary>
    Function Remove_SSC(ByVal Alltreatments As String())

        Dim y As Integer
        Dim x As Integer
        Dim withoutrepeats(1000) As String

        x = 0
        Do
            withoutrepeats(x) = Alltreatments(x)
            For y = x + 1 To 1000

                If Alltreatments(x) <> Alltreatments(y) Then
                    withoutrepeats(y) = Alltreatments(y)
                Else
                    ' From the second pass on withoutrepeats is Alltreatments itself, so a repeat is cleared.
                    withoutrepeats(y) = Nothing
                End If

            Next

            Alltreatments = withoutrepeats

            x = x + 1
        Loop Until x > 1000

        Return Alltreatments

    End Function

    ''' <summary>
    ''' Shows paperwitness and gives it focus, or hides it if it is already visible.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

        If paperwitness.Visible = True Then
            paperwitness.Visible = False
            Exit Sub
        End If

        paperwitness.Visible = True
        paperwitness.Select()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        PictureBox1.ImageLocation = Sanjeevinipfad & "neutralise.jpg"
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        language = "english"
        set_language()
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        language = "deutsch"
        set_language()

    End Sub

    ''' <summary>
    ''' Handled even during playback, because the wait loop pumps messages.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        interrupter = True
    End Sub


    ''' <summary>
    ''' Loads only the first of the dropped files into PictureBox6.
    ''' </summary>
    Private Sub pb_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PictureBox6.DragDrop

        Try
            ' The image shown before is released once the new one is in, so its file is no longer locked.
            Dim previous As Image = PictureBox6.Image
            If (CType(sender, PictureBox).Name = "area1") Then
                PictureBox6.Image = Image.FromFile(e.Data.GetData(DataFormats.FileDrop).GetValue(0).ToString())
                PictureBox6.Refresh()
            Else
                PictureBox6.Image = Image.FromFile(e.Data.GetData(DataFormats.FileDrop).GetValue(0).ToString())
                PictureBox6.Refresh()
            End If
            If previous IsNot Nothing Then previous.Dispose()
        Catch ex As Exception
            ' When loading fails, the previous picture stays in place.
            MessageBox.Show("Error Doing Drag/Drop")
        End Try
    End Sub

    Private Sub pb_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PictureBox6.DragEnter

        ' Only file drops get the Copy effect; other data keeps no effect, so no drop follows.
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If PictureBox6.Visible = True Then
            PictureBox6.Visible = False
        Else
            PictureBox6.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' Opens the help document with the program registered for it; a missing file or any other
    ''' failure shows the two-language message.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        Try
            System.Diagnostics.Process.Start(Sanjeevinipfad & "Sanjeevini_en.pdf")
        Catch
            MsgBox("No Helpfile found / Hilfe-Datei nicht gefunden", MsgBoxStyle.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Switches between the two pictures, deciding which one is showing by comparing ImageLocation.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If PictureBox2.ImageLocation = Sanjeevinipfad & "hanuman.jpg" Then
            PictureBox2.ImageLocation = MGApfad & "MGA.jpg"
            mga = True
        Else
            PictureBox2.ImageLocation = Sanjeevinipfad & "hanuman.jpg"
            mga = False
        End If
    End Sub

    Sub setmga()

    End Sub

End Class
