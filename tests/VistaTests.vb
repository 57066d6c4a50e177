' The Windows Vista and later tab: each test starts and ends without the OEMInformation key.
Public Class VistaTests
    Implements IDisposable

    ''' <summary>
    ''' Registry path under HKEY_LOCAL_MACHINE that the Vista panel loads from and saves to; the
    ''' constructor and Dispose both delete it so no values carry between tests.
    ''' </summary>
    Const Key = "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation"
    ''' <summary>
    ''' NewWorkFolder also makes this folder the working folder, and xUnit builds a new instance for
    ''' each test, so every test writes its logo files into a fresh folder.
    ''' </summary>
    ReadOnly Folder As String = NewWorkFolder()

    Public Sub New()
        ' With throwOnMissingSubKey set to False, the delete does nothing when the key is absent,
        ' so a clean machine does not throw here.
        Registry.LocalMachine.DeleteSubKeyTree(Key, False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Registry.LocalMachine.DeleteSubKeyTree(Key, False)
    End Sub

    ''' <summary>
    ''' Expects an even count of name/data pairs; CreateSubKey opens the key when it already exists,
    ''' so values not named keep their data.
    ''' </summary>
    Sub SetValues(ByVal ParamArray pairs() As String)
        Using k = Registry.LocalMachine.CreateSubKey(Key)
            ' Step 2 walks the pairs: for ("Model", "A1", "Manufacturer", "Acme"), i = 0 writes
            ' Model=A1 and i = 2 writes Manufacturer=Acme.
            For i = 0 To pairs.Length - 1 Step 2
                k.SetValue(pairs(i), pairs(i + 1))
            Next
        End Using
    End Sub

    Function Values() As Dictionary(Of String, Object)
        ' OpenSubKey returns Nothing for a missing key, so call this only after a test has set a
        ' value or clicked Apply.
        Using k = Registry.LocalMachine.OpenSubKey(Key)
            Return k.GetValueNames.ToDictionary(Function(n) n, Function(n) k.GetValue(n))
        End Using
    End Function

    Function Apply(ByVal p As Control) As String
        ' The timer starts before the click because the message box blocks PerformClick until the
        ' timer closes it; Said stays Nothing if no box appears.
        Dim answer As New DialogAnswer
        C(Of Button)(p, "btnSave").PerformClick()
        Return answer.Said
    End Function

    <Fact>
    Sub LoadFillsBoxesAndLogo()
        Dim logo = Path.Combine(Folder, "logo.png")
        SavePng(logo, 120, 120)
        SetValues("Model", "A1", "Manufacturer", "Acme", "SupportPhone", "555", "SupportURL", "acme.example", "Logo", logo)
        Using f = ShowMain()
            Dim p = Tab(f, 1)
            ' SupportHours was never set, so its box must come back empty rather than hold a
            ' leftover value.
            Assert.Equal({"A1", "Acme", "", "555", "acme.example", logo},
                         {"tbModel", "tbManufacturer", "tbSHours", "tbSPhone", "tbSURL", "tbLOGO"}.Select(Function(n) C(Of TextBox)(p, n).Text))
            Assert.Equal(logo, C(Of PictureBox)(p, "pbLogo").ImageLocation)
            ' Values just loaded count as unchanged, so Save waits for an edit.
            Assert.False(C(Of Button)(p, "btnSave").Enabled)
            Assert.True(C(Of Button)(p, "btnLogoRemove").Enabled)
            Assert.False(C(Of Label)(p, "lblSize").Visible)
        End Using
    End Sub

    <Fact>
    Sub LoadWithoutKeyHasNoLogo()
        Using f = ShowMain()
            Dim p = Tab(f, 1)
            ' Joining both texts checks that both boxes are empty in one assertion.
            Assert.Equal("", C(Of TextBox)(p, "tbModel").Text & C(Of TextBox)(p, "tbLOGO").Text)
            Assert.False(C(Of Button)(p, "btnLogoRemove").Enabled)
            Assert.True(C(Of Label)(p, "lblSize").Visible)
        End Using
    End Sub

    ' On Linux a path with a backslash is a file whose name holds one.
    <Fact>
    Sub ApplyWritesTrimmedValuesAndResizedLogo()
        ' The source is 300 by 100, so the 120 by 120 result checked below shows the logo was
        ' resized and not copied.
        SavePng(Folder & "/C:\img\logo.png", 300, 100)
        Using f = ShowMain()
            Dim p = Tab(f, 1)
            C(Of TextBox)(p, "tbModel").Text = " A1 "
            C(Of TextBox)(p, "tbManufacturer").Text = "Acme"
            C(Of TextBox)(p, "tbSURL").Text = "acme.example "
            C(Of TextBox)(p, "tbLOGO").Text = Folder & "/C:\img\logo.png"
            ' Apply returns the message box text, which is the only success signal the panel
            ' gives.
            Assert.Equal("The settings have been saved.", Apply(p))
        End Using
        Dim v = Values()
        ' Spaces are trimmed (" A1 " becomes "A1", "acme.example " becomes "acme.example"), and
        ' the logo is written beside its source, with only the part after the last backslash
        ' replaced by OEMLOGO.BMP.
        Assert.Equal({"A1", "Acme", "acme.example", Folder & "/C:\img\OEMLOGO.BMP"}, {v("Model"), v("Manufacturer"), v("SupportURL"), v("Logo")})
        Using b As New Bitmap(Folder & "/C:\img\OEMLOGO.BMP")
            Assert.Equal(New Size(120, 120), b.Size)
        End Using
    End Sub

    <Fact>
    Sub ApplyReportsLogoThatCannotBeRead()
        ' A text file under an image name makes the logo step fail while Model is still written.
        File.WriteAllText(Folder & "/C:\img\logo.png", "not an image")
        Using f = ShowMain()
            Dim p = Tab(f, 1)
            C(Of TextBox)(p, "tbModel").Text = "A1"
            C(Of TextBox)(p, "tbLOGO").Text = Folder & "/C:\img\logo.png"
            Dim said = Apply(p)
            Assert.NotNull(said)
            Assert.NotEqual("The settings have been saved.", said)
        End Using
        ' Only Model was typed, so only Model is stored; the unreadable logo leaves no Logo value
        ' behind.
        Assert.Equal({"Model"}, Values().Keys)
    End Sub

    <Fact>
    Sub ApplyWritesOnlyChangedFields()
        SetValues("Model", "A1", "Manufacturer", "Acme")
        Using f = ShowMain()
            Dim p = Tab(f, 1)
            ' The registry is changed after the panel has loaded, so only edited boxes may be
            ' written back.
            SetValues("Model", "changed elsewhere")
            C(Of TextBox)(p, "tbManufacturer").Text = "Contoso"
            Apply(p)
        End Using
        Dim v = Values()
        Assert.Equal({"Manufacturer", "Model"}, v.Keys.OrderBy(Function(n) n))
        ' Model keeps the outside value because its box was never edited; only Manufacturer is
        ' overwritten.
        Assert.Equal({"changed elsewhere", "Contoso"}, {v("Model"), v("Manufacturer")})
    End Sub

    <Fact>
    Sub LoadLogoShowsChosenImage()
        Dim logo = Path.Combine(Folder, "logo.png")
        SavePng(logo, 50, 50)
        Using f = ShowMain()
            Dim p = Tab(f, 1)
            ' The answer types the logo path into the open dialog's empty combo box and clicks
            ' Open.
            Dim answer As New DialogAnswer(logo)
            C(Of Button)(p, "btnLogo").PerformClick()
            Assert.Equal(logo, C(Of TextBox)(p, "tbLOGO").Text)
            Assert.Equal(logo, C(Of PictureBox)(p, "pbLogo").ImageLocation)
            Assert.True(C(Of Button)(p, "btnLogoRemove").Enabled)
            Assert.False(C(Of Label)(p, "lblSize").Visible)
        End Using
    End Sub

    <Fact>
    Sub RemoveLogoThenApplySavesEmptyLogo()
        Dim logo = Path.Combine(Folder, "logo.png")
        SavePng(logo, 120, 120)
        SetValues("Logo", logo)
        Using f = ShowMain()
            Dim p = Tab(f, 1)
            C(Of Button)(p, "btnLogoRemove").PerformClick()
            Assert.Equal("", C(Of TextBox)(p, "tbLOGO").Text & C(Of PictureBox)(p, "pbLogo").ImageLocation)
            Assert.False(C(Of Button)(p, "btnLogoRemove").Enabled)
            Assert.True(C(Of Label)(p, "lblSize").Visible)
            Apply(p)
        End Using
        ' Removing the logo stores an empty Logo value instead of deleting it.
        Assert.Equal("", Values()("Logo"))
    End Sub

    <Fact>
    Sub CleanThenApplyEmptiesValues()
        SetValues("Model", "A1", "Manufacturer", "Acme", "SupportHours", "9-5", "SupportPhone", "555", "SupportURL", "acme.example", "Logo", "logo.png")
        Using f = ShowMain()
            Dim p = Tab(f, 1)
            C(Of Button)(p, "btnClean").PerformClick()
            Assert.Equal("", String.Concat({"tbModel", "tbManufacturer", "tbSHours", "tbSPhone", "tbSURL", "tbLOGO"}.Select(Function(n) C(Of TextBox)(p, n).Text)))
            Assert.False(C(Of Button)(p, "btnClean").Enabled)
            ' Clean only empties the boxes; nothing reaches the registry until Apply.
            Assert.Equal("A1", Values()("Model"))
            Apply(p)
        End Using
        ' Apply writes an empty string to each of the six values instead of deleting them, so the
        ' count stays at six.
        Assert.All(Values().Values, Sub(v) Assert.Equal("", v))
        Assert.Equal(6, Values().Count)
    End Sub

    <Fact>
    Sub EditEnablesApplyAndBlankTextDisablesClean()
        Using f = ShowMain()
            Dim p = Tab(f, 1)
            ' Whitespace alone is enough of an edit to enable Save, but Clean treats it as blank.
            C(Of TextBox)(p, "tbSPhone").Text = "  "
            Assert.True(C(Of Button)(p, "btnSave").Enabled)
            Assert.False(C(Of Button)(p, "btnClean").Enabled)
            C(Of TextBox)(p, "tbSPhone").Text = "555"
            Assert.True(C(Of Button)(p, "btnClean").Enabled)
        End Using
    End Sub

End Class
