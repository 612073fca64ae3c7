''' <summary>
''' Drives the Sanjeevini form end to end: it opens the form against the shipped card folders, works
''' its buttons, list and picture boxes, and checks captions, list lines, shown card files and the
''' code set in TextBox1. Opened must set the two folder variables and the thread culture before the
''' form is constructed, and each test disposes its form through Using. Fire calls the protected On…
''' methods of Control by reflection, so the form's own handlers run without real input, and Press
''' builds a list press on top of it. The last three tests call the form's helper methods directly,
''' on a form that is never shown.
''' </summary>
Public Class SanjeeviniTests
    ''' <summary>
    ''' Climbs four folders from the test binary directory and normalises the result. The trailing
    ''' slash lets folder names be appended directly, as in Shipped &amp; "cards/".
    ''' </summary>
    ReadOnly Shipped As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../Sanjeevini")) & "/"

    ' The form as the program starts it, with the settings pointing at the shipped folders.
    Function Opened(Optional culture As String = "en-US") As Sanjeevini
        ' Both paths end in a slash, so the MGA test can compare ImageLocation with Shipped &
        ' "MGA-Cards/MGA.jpg" as a whole string.
        Environment.SetEnvironmentVariable("SANJEEVINIPFAD", Shipped & "cards/")
        Environment.SetEnvironmentVariable("MGAPFAD", Shipped & "MGA-Cards/")
        ' Every call sets the culture again, so a de-DE run cannot leak into a later test that
        ' opens the form with the default en-US.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
        Dim f As New Sanjeevini
        ' Mono loads an ImageLocation in the background and refuses a second one before the first
        ' is done; the tests set them faster than a user, so the pictures load at once.
        For Each p In {f.PictureBox1, f.PictureBox2, f.PictureBox3, f.PictureBox4}
            p.WaitOnLoad = True
        Next
        f.Show()
        ' Lets the shown form handle its pending messages, so the start pictures and captions are
        ' in place before the first assert.
        Application.DoEvents()
        Return f
    End Function

    Function Card(p As PictureBox) As String
        ' Only the file name is compared, so the checks do not depend on where the card folders
        ' lie.
        Return IO.Path.GetFileName(p.ImageLocation)
    End Function

    Function Lines(f As Sanjeevini) As String()
        ' The cast expects every list item to be a String and throws otherwise.
        Return f.ListBox1.Items.Cast(Of String)().ToArray()
    End Function

    ' Raises a control's event the way a click, press or drop does, running the handlers wired to it.
    Sub Fire(c As Control, method As String, e As EventArgs)
        ' The method name must be a non-public instance member of Control, such as OnClick. If no
        ' such member exists, GetMethod returns Nothing and the Invoke call fails.
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ' A press on the list: it takes the mouse capture; the point lies below the lines, so the
    ' selection stays as set here.
    Sub Press(f As Sanjeevini, line As Integer)
        ' An index of -1 clears the selection, which the preview test uses to check that a press
        ' on nothing starts no drag.
        f.ListBox1.SelectedIndex = line
        f.ListBox1.Capture = True
        Fire(f.ListBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 300, 0))
    End Sub

    <Fact>
    Sub Start_reads_the_lists_and_shows_flags_Hanuman_and_BPS000()
        Using f = Opened()
            Assert.Equal({"uk.gif", "d.gif", "hanuman.jpg", "BPS000.jpg"}, {Card(f.PictureBox4), Card(f.PictureBox3), Card(f.PictureBox2), Card(f.PictureBox1)})
            Assert.Equal("clear", f.Button1.Text)
            f.Button2.PerformClick()
            ' The Button2 list shows "SSC01 - Cold" with one space, unlike the padded lines of
            ' Button3.
            Assert.Equal("SSC01 - Cold", f.ListBox1.Items(0))
        End Using
    End Sub

    <Fact>
    Sub German_system_culture_gives_German_captions()
        Using f = Opened("de-DE")
            Assert.Equal("löschen", f.Button1.Text)
        End Using
    End Sub

    <Fact>
    Sub Code_first_lists_show_code_then_text()
        Using f = Opened()
            f.Button3.PerformClick()
            ' The code is padded to six characters, so SSC01 gets two spaces. Sorting is by code
            ' text, so SSC100 comes before SSC90 because '1' sorts before '9'.
            Assert.Equal({"SSC01  - Cold", "SSC02  - Stress", "SSC03  - Sleep", "SSC100 - Burnout", "SSC90  - Flu"}, Lines(f))
            f.Button5.PerformClick()
            Assert.Equal({"DS001 - Allergy", "DS002 - Anxiety", "DS003 - Fever"}, Lines(f))
            f.Button6.PerformClick()
            Assert.Equal({"BPS001 - Heart", "BPS002 - Liver", "BPS003 - Kidney", "BPS007 - Lung", "BPS010 - Spine"}, Lines(f))
        End Using
    End Sub

    <Fact>
    Sub Indication_first_lists_show_text_then_code_sorted()
        Using f = Opened()
            f.Button4.PerformClick()
            ' The lines are sorted by indication, and the padded code keeps its trailing space, as
            ' in "Cold - SSC01 ".
            Assert.Equal({"Burnout - SSC100", "Cold - SSC01 ", "Flu - SSC90 ", "Sleep - SSC03 ", "Stress - SSC02 "}, Lines(f))
            f.Button7.PerformClick()
            Assert.Equal({"Allergy - DS001", "Anxiety - DS002", "Fever - DS003"}, Lines(f))
            f.Button8.PerformClick()
            Assert.Equal({"Heart - BPS001", "Kidney - BPS003", "Liver - BPS002", "Lung - BPS007", "Spine - BPS010"}, Lines(f))
        End Using
    End Sub

    <Fact>
    Sub Pressing_on_a_line_previews_DS_and_BPS_cards_only()
        Using f = Opened()
            f.Button6.PerformClick()
            Press(f, -1)
            Assert.False(f.dragactive)
            Press(f, 3)
            ' Index 3 of the BPS code list is BPS007, and its preview file drops the leading
            ' zeros: BPS7.jpg.
            Assert.Equal("BPS7.jpg", Card(f.PictureBox1))
            f.Button7.PerformClick()
            Press(f, 0)
            Assert.Equal("DS1.jpg", Card(f.PictureBox1))
            f.Button2.PerformClick()
            Press(f, 0)
            ' A press on a line of the Button2 list leaves the card at BPS000.jpg; no SSC card is
            ' shown.
            Assert.Equal("BPS000.jpg", Card(f.PictureBox1))
        End Using
    End Sub

    <Fact>
    Sub Double_click_arrow_and_drag_append_codes_to_the_set()
        Using f = Opened()
            f.Button3.PerformClick()
            f.ListBox1.SelectedIndex = 3
            ' A double-click on index 3 of the code-first list appends SSC100.
            Fire(f.ListBox1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 300, 0))
            f.Button4.PerformClick()
            f.ListBox1.SelectedIndex = 1
            ' Index 1 of the indication-first list is "Cold - SSC01 ", so the arrow button appends
            ' SSC01.
            f.Button9.PerformClick()
            f.Button8.PerformClick()
            Press(f, 4)
            ' The press handler gives up the capture that Press set, and the mouse-up on TextBox1
            ' then completes the drag of "Spine - BPS010".
            Assert.False(f.ListBox1.Capture)
            Fire(f.TextBox1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            ' Codes are joined with spaces and the text starts with one, so empty entries are
            ' removed before comparing.
            Assert.Equal({"SSC100", "SSC01", "BPS010"}, f.TextBox1.Text.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
        End Using
    End Sub

    <Fact>
    Sub Clear_empties_the_set_and_shows_BPS000()
        Using f = Opened()
            ' A code and a blank picture are preset so that clear has something visible to reset
            ' in both.
            f.TextBox1.Text = " BPS001"
            f.PictureBox1.ImageLocation = ""
            f.Button1.PerformClick()
            Assert.Equal({"", "BPS000.jpg"}, {f.TextBox1.Text, Card(f.PictureBox1)})
        End Using
    End Sub

    <Fact>
    Sub Start_shows_each_card_of_the_set_once_and_Stop_ends_the_run()
        Using f = Opened()
            Dim shown As New List(Of String)
            Dim stopping As Boolean = False
            ' One tick per card, or Stop pressed at every tick.
            AddHandler f.Timer.Tick, Sub()
                                         shown.Add(Card(f.PictureBox1) & " " & f.ProgressBar2.Value)
                                         If stopping Then f.Button11.PerformClick() Else f.Timer.Enabled = False
                                     End Sub
            f.TextBox1.Text = " SSC02 BPS003"
            f.Button10.PerformClick()
            ' " SSC02 BPS003" expands to five cards, and the progress value advances in steps of
            ' 20, from 0 up to 80.
            Assert.Equal({"BPS2.jpg 0", "DS2.jpg 20", "BPS1.jpg 40", "DS1.jpg 60", "BPS3.jpg 80"}, shown)
            ' After the run, the set is emptied and the start card BPS000.jpg is back.
            Assert.Equal({"BPS000.jpg", ""}, {Card(f.PictureBox1), f.TextBox1.Text})
            shown.Clear()
            stopping = True
            f.TextBox1.Text = " SSC02 BPS003"
            f.Button10.PerformClick()
            ' Every recorded tick shows the first card at 0. Assert.All also passes if no tick was
            ' recorded at all.
            Assert.All(shown, Sub(c) Assert.Equal("BPS2.jpg 0", c))
            Assert.Equal({"BPS000.jpg", ""}, {Card(f.PictureBox1), f.TextBox1.Text})
        End Using
    End Sub

    <Fact>
    Sub Paper_witness_shows_and_hides_the_witness_box()
        Using f = Opened()
            f.Button12.PerformClick()
            Assert.True(f.paperwitness.Visible)
            f.Button12.PerformClick()
            Assert.False(f.paperwitness.Visible)
        End Using
    End Sub

    <Fact>
    Sub Neutralise_shows_its_card()
        Using f = Opened()
            f.Button13.PerformClick()
            Assert.Equal("neutralise.jpg", Card(f.PictureBox1))
        End Using
    End Sub

    <Fact>
    Sub Flags_switch_captions_and_list_language()
        Using f = Opened()
            ' Clicking the German flag switches the captions and the list language while the form
            ' is open, not only at startup.
            Fire(f.PictureBox3, "OnClick", EventArgs.Empty)
            Assert.Equal({"löschen", "Indikationen", "Papier-Zeuge", "Hilfe"}, {f.Button1.Text, f.Button4.Text, f.Button12.Text, f.Button15.Text})
            f.Button5.PerformClick()
            Assert.Equal("DS001 - Allergie", f.ListBox1.Items(0))
            Fire(f.PictureBox4, "OnClick", EventArgs.Empty)
            Assert.Equal({"clear", "Indications", "Paper witness", "Help"}, {f.Button1.Text, f.Button4.Text, f.Button12.Text, f.Button15.Text})
        End Using
    End Sub

    <Fact>
    Sub Pic_shows_the_witness_picture_and_takes_a_dropped_image()
        Using f = Opened()
            f.Button14.PerformClick()
            Assert.True(f.PictureBox6.Visible)
            ' The data carries a FileDrop list with one shipped jpg; Copy is the allowed effect
            ' and None the current one. The same event args are reused for the drop.
            Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, {Shipped & "cards/BPS1.jpg"}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
            Fire(f.PictureBox6, "OnDragEnter", e)
            Assert.Equal(DragDropEffects.Copy, e.Effect)
            Fire(f.PictureBox6, "OnDragDrop", e)
            ' The width matches the shipped BPS1.jpg, which shows that the dropped file was loaded
            ' into PictureBox6.
            Assert.Equal(60, f.PictureBox6.Image.Width)
            f.Button14.PerformClick()
            Assert.False(f.PictureBox6.Visible)
        End Using
    End Sub

    <Fact>
    Sub Help_file_is_where_Help_opens_it()
        ' Checks only that the English help PDF lies in the shipped cards folder.
        Assert.True(IO.File.Exists(Shipped & "cards/Sanjeevini_en.pdf"))
    End Sub

    <Fact>
    Sub Hanuman_picture_switches_to_MGA_and_back()
        Using f = Opened()
            Fire(f.PictureBox2, "OnClick", EventArgs.Empty)
            ' The full path is compared because the MGA picture comes from the MGA-Cards folder
            ' set in MGAPFAD.
            Assert.Equal(Shipped & "MGA-Cards/MGA.jpg", f.PictureBox2.ImageLocation)
            Fire(f.PictureBox2, "OnClick", EventArgs.Empty)
            Assert.Equal("hanuman.jpg", Card(f.PictureBox2))
        End Using
    End Sub

    <Theory>
    <InlineData("SSC01  - Cold", "SSC01")>
    <InlineData("SSC100 - Burnout", "SSC100")>
    <InlineData("DS001 - Allergy", "DS001")>
    <InlineData("BPS010 - Spine", "BPS010")>
    <InlineData("Cold - SSC01 ", "SSC01")>
    <InlineData("Burnout - SSC100", "SSC100")>
    <InlineData("Allergy - DS001", "DS001")>
    <InlineData("Spine - BPS010", "BPS010")>
    Sub Treatmentfinder_reads_the_code_of_code_first_and_indication_first_lines(line As String, code As String)
        ' The form is built without Opened, so the folder variables and culture are whatever
        ' earlier tests left behind.
        Using f As New Sanjeevini
            ' Trimmed because a code read from an indication-first line keeps its padding space.
            Assert.Equal(code, Trim(f.Treatmentfinder(line)))
        End Using
    End Sub

    <Theory>
    <InlineData("BPS007", "BPS7")>
    <InlineData("BPS010", "BPS10")>
    <InlineData("DS001", "DS1")>
    <InlineData("DS010", "DS10")>
    <InlineData("SSC01", "SSC1")>
    Sub Cleanup_strips_leading_zeros_for_the_file_name(code As String, file As String)
        Using f As New Sanjeevini
            ' Only the zeros right after the letters go, so BPS010 keeps its inner zero and
            ' becomes BPS10.
            Assert.Equal(file, f.Cleanup(code))
        End Using
    End Sub

    <Fact>
    Sub Expansion_keeps_each_card_once_and_drops_unknown_codes()
        Using f As New Sanjeevini
            ' Duplicates collapse to one entry each and the unknown SSC77 is dropped. Slots past
            ' the found cards stay Nothing.
            Dim x = f.Get_Treatments(f.Remove_SSC(f.Get_Treatments({"BPS001", "BPS002", "SSC77", "BPS002", "BPS001"})))
            Assert.Equal({"BPS001", "BPS002", Nothing}, {x(0), x(1), x(2)})
            ' A combination in a row past the last row of SSC is found too.
            Dim comb As String(,) = GetType(Sanjeevini).GetField("SSCcomb", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
            ' Column 2 holds the combination code and column 4 one of its cards.
            comb(150, 2) = "SSC150" : comb(150, 4) = "DS003"
            Assert.Equal("DS003", f.Get_Treatments({"SSC150"})(0))
        End Using
    End Sub
End Class
