' The Windows XP tab: each test runs in a fresh working folder, where the panel's files are
' \OEMINFO.INI and \OEMLOGO.BMP.
Public Class XpTests

    ''' <summary>
    ''' Only the working folder matters here, since every file name below is relative and lands in
    ''' the fresh folder.
    ''' </summary>
    Public Sub New()
        NewWorkFolder()
    End Sub

    <Fact>
    Sub LoadReadsIniWithCrLfAndShowsLogo()
        ' CRLF endings and both sections, so the test covers splitting on CRLF and mapping Line1
        ' to Line3 onto the support box's lines.
        File.WriteAllText("\OEMINFO.INI", "[General]" & vbCrLf & "Manufacturer=Acme" & vbCrLf & "Model=A1" & vbCrLf &
            "[Support Information]" & vbCrLf & "Line1=call us" & vbCrLf & "Line2=any time" & vbCrLf & "Line3=acme.example" & vbCrLf)
        ' The file holds PNG data under the BMP name, and the panel still shows it with
        ' ImageLocation kept as the relative name.
        SavePng("\OEMLOGO.BMP", 172, 114)
        Using f = ShowMain()
            Dim p = Tab(f, 0)
            Assert.Equal("Acme", C(Of TextBox)(p, "tbManufacturer").Text)
            Assert.Equal("A1", C(Of TextBox)(p, "tbModel").Text)
            Assert.Equal({"call us", "any time", "acme.example"}, C(Of TextBox)(p, "tbSupport").Lines)
            Assert.Equal("\OEMLOGO.BMP", C(Of PictureBox)(p, "pbLogo").ImageLocation)
            Assert.True(C(Of Button)(p, "btnRLogo").Enabled)
            Assert.False(C(Of Label)(p, "lblSize").Visible)
        End Using
    End Sub

    <Fact>
    Sub LoadWithoutFilesLeavesBoxesEmpty()
        Using f = ShowMain()
            Dim p = Tab(f, 0)
            Assert.Equal("", C(Of TextBox)(p, "tbManufacturer").Text & C(Of TextBox)(p, "tbSupport").Text)
            Assert.True(C(Of Label)(p, "lblSize").Visible)
            Assert.False(C(Of Button)(p, "btnRLogo").Enabled)
            Assert.False(C(Of Button)(p, "btnClean").Enabled)
        End Using
    End Sub

    <Fact>
    Sub SaveWritesIniThatLoadsBack()
        ' Declared outside Using so that Said can be checked after the window is disposed.
        Dim answer As DialogAnswer
        Using f = ShowMain()
            Dim p = Tab(f, 0)
            C(Of TextBox)(p, "tbManufacturer").Text = " Acme "
            C(Of TextBox)(p, "tbModel").Text = "A1"
            ' Lines end in LF and the second has a leading space; the file must come out trimmed,
            ' like " Acme " becoming "Acme".
            C(Of TextBox)(p, "tbSupport").Text = "call us" & vbLf & " any time" & vbLf & "acme.example"
            answer = New DialogAnswer
            C(Of Button)(p, "btnSaveOEM").PerformClick()
        End Using
        Assert.Equal("The settings have been saved.", answer.Said)
        ' ReadAllLines splits on either line ending, so this checks the content and order of the
        ' lines, not which ending was written.
        Assert.Equal({"[General]", "Manufacturer=Acme", "Model=A1", "[Support Information]",
                      "Line1=call us", "Line2=any time", "Line3=acme.example"}, File.ReadAllLines("\OEMINFO.INI"))
        ' A second window reads the written file to show that saving and loading agree.
        Using f = ShowMain()
            Dim p = Tab(f, 0)
            Assert.Equal("Acme", C(Of TextBox)(p, "tbManufacturer").Text)
            Assert.Equal("A1", C(Of TextBox)(p, "tbModel").Text)
            Assert.Equal({"call us", "any time", "acme.example"}, C(Of TextBox)(p, "tbSupport").Lines)
        End Using
    End Sub

    <Fact>
    Sub LoadLogoWrites172By114Bitmap()
        SavePng("logo.png", 300, 200)
        ' A manufacturer must be present, because the logo group is disabled while that box is
        ' empty.
        File.WriteAllText("\OEMINFO.INI", "Manufacturer=Acme")
        Using f = ShowMain()
            Dim p = Tab(f, 0)
            ' A full path is typed into the dialog so the choice does not depend on the folder the
            ' dialog starts in.
            Dim answer As New DialogAnswer(Path.GetFullPath("logo.png"))
            C(Of Button)(p, "btnLogo").PerformClick()
            Assert.NotNull(C(Of PictureBox)(p, "pbLogo").Image)
            Assert.True(C(Of Button)(p, "btnRLogo").Enabled)
            Assert.False(C(Of Label)(p, "lblSize").Visible)
        End Using
        Using b As New Bitmap("\OEMLOGO.BMP")
            ' A 300 by 200 PNG must come out as a 172 by 114 bitmap under the fixed name.
            Assert.Equal(New Size(172, 114), b.Size)
            Assert.Equal(Imaging.ImageFormat.Bmp, b.RawFormat)
        End Using
    End Sub

    ' A folder in the place of each file makes its write fail.
    <Fact>
    Sub WriteFailuresAreReported()
        ' Folders with the file names make the INI save and the logo write both fail.
        Directory.CreateDirectory("\OEMINFO.INI")
        Directory.CreateDirectory("\OEMLOGO.BMP")
        SavePng("logo.png", 300, 200)
        Using f = ShowMain()
            Dim p = Tab(f, 0)
            C(Of TextBox)(p, "tbManufacturer").Text = "Acme"
            Dim answer As New DialogAnswer
            C(Of Button)(p, "btnSaveOEM").PerformClick()
            ' The failure message must name the file that could not be written.
            Assert.Contains("OEMINFO.INI", answer.Said)
            ' thenMessage answers the open dialog first and then the error box that follows it.
            answer = New DialogAnswer(Path.GetFullPath("logo.png"), True)
            C(Of Button)(p, "btnLogo").PerformClick()
            Assert.Contains("OEMLOGO.BMP", answer.Said)
            ' After a failed write, no image is shown and the size hint comes back.
            Assert.Null(C(Of PictureBox)(p, "pbLogo").Image)
            Assert.True(C(Of Label)(p, "lblSize").Visible)
        End Using
    End Sub

    <Fact>
    Sub RemoveLogoDeletesFile()
        SavePng("\OEMLOGO.BMP", 172, 114)
        ' The INI gives a manufacturer so that the remove button inside the logo group is usable.
        File.WriteAllText("\OEMINFO.INI", "Manufacturer=Acme")
        Using f = ShowMain()
            Dim p = Tab(f, 0)
            C(Of Button)(p, "btnRLogo").PerformClick()
            Assert.Null(C(Of PictureBox)(p, "pbLogo").Image)
            Assert.True(C(Of Label)(p, "lblSize").Visible)
            Assert.False(C(Of Button)(p, "btnRLogo").Enabled)
        End Using
        ' Remove deletes the file on disk, not only the picture.
        Assert.False(File.Exists("\OEMLOGO.BMP"))
    End Sub

    <Fact>
    Sub CleanEmptiesBoxesWithoutWriting()
        Dim ini = "Manufacturer=Acme" & vbCrLf & "Model=A1" & vbCrLf & "Line1=call us"
        File.WriteAllText("\OEMINFO.INI", ini)
        Using f = ShowMain()
            Dim p = Tab(f, 0)
            C(Of Button)(p, "btnClean").PerformClick()
            Assert.Equal("", C(Of TextBox)(p, "tbManufacturer").Text & C(Of TextBox)(p, "tbModel").Text & C(Of TextBox)(p, "tbSupport").Text)
            ' Clean is disabled once every box is empty, while Save stays enabled so the emptied
            ' boxes can be written.
            Assert.False(C(Of Button)(p, "btnClean").Enabled)
            Assert.True(C(Of Button)(p, "btnSaveOEM").Enabled)
        End Using
        ' The file is byte for byte unchanged, so Clean writes nothing to disk.
        Assert.Equal(ini, File.ReadAllText("\OEMINFO.INI"))
    End Sub

    ' An emptied manufacturer is the harmless mistake the panel checks for: the other boxes and
    ' the logo wait until one is typed again.
    <Fact>
    Sub EmptyManufacturerDisablesTheRest()
        Using f = ShowMain()
            Dim p = Tab(f, 0)
            Dim manufacturer = C(Of TextBox)(p, "tbManufacturer")
            manufacturer.Text = "Acme"
            Assert.True(C(Of Button)(p, "btnSaveOEM").Enabled)
            Assert.True(C(Of Button)(p, "btnClean").Enabled)
            Assert.True(C(Of TextBox)(p, "tbModel").Enabled And C(Of TextBox)(p, "tbSupport").Enabled And C(Of GroupBox)(p, "gbLOGO").Enabled)
            ' A single space counts as empty, which turns off Clean, both other boxes and the logo
            ' group.
            manufacturer.Text = " "
            Assert.False(C(Of Button)(p, "btnClean").Enabled)
            Assert.False(C(Of TextBox)(p, "tbModel").Enabled Or C(Of TextBox)(p, "tbSupport").Enabled Or C(Of GroupBox)(p, "gbLOGO").Enabled)
        End Using
    End Sub

End Class
