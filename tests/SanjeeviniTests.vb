Public Class SanjeeviniTests
    ReadOnly Shipped As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../Sanjeevini")) & "/"

    ' The form as the program starts it, with the settings pointing at the shipped folders.
    Function Opened(Optional culture As String = "en-US") As Sanjeevini
        Environment.SetEnvironmentVariable("SANJEEVINIPFAD", Shipped & "cards/")
        Environment.SetEnvironmentVariable("MGAPFAD", Shipped & "MGA-Cards/")
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
        Dim f As New Sanjeevini
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Function Card(p As PictureBox) As String
        Return IO.Path.GetFileName(p.ImageLocation)
    End Function

    <Fact>
    Sub Start_reads_the_lists_and_shows_flags_Hanuman_and_BPS000()
        Using f = Opened()
            Assert.Equal({"uk.gif", "d.gif", "hanuman.jpg", "BPS000.jpg"}, {Card(f.PictureBox4), Card(f.PictureBox3), Card(f.PictureBox2), Card(f.PictureBox1)})
            Assert.Equal("clear", f.Button1.Text)
            f.Button2.PerformClick()
            Assert.Equal("SSC01 - Cold", f.ListBox1.Items(0))
        End Using
    End Sub

    <Fact>
    Sub Expansion_keeps_each_card_once_and_drops_unknown_codes()
        Using f As New Sanjeevini
            Dim x = f.Get_Treatments(f.Remove_SSC(f.Get_Treatments({"BPS001", "BPS002", "SSC77", "BPS002", "BPS001"})))
            Assert.Equal({"BPS001", "BPS002", Nothing}, {x(0), x(1), x(2)})
        End Using
    End Sub
End Class
