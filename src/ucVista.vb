' Edits the OEM support details that Windows keeps under the OEMInformation key of
' HKEY_LOCAL_MACHINE: model, manufacturer, support hours, phone, URL and logo path. On load each
' text box is filled from its registry value, and its Tag keeps that value so Save writes back
' only the boxes whose text changed. At Save, a chosen logo picture is scaled to 120 by 120,
' written as OEMLOGO.BMP in the picture's folder, and that path becomes the stored Logo value.
' Text edits turn Save on and decide whether Clean is available. The picture box and the size
' label follow whether a logo path is set.
Imports Microsoft

Public Class ucVista
    ''' <summary>
    ''' Holds the last bitmap made by mResize, which also shows it in pbLogo; nothing else assigns
    ''' it.
    ''' </summary>
    Dim img As Bitmap

    Private Sub ucVista_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Each call empties its box, fills it when the value exists, and records the loaded
            ' text in Tag for the later change check in mSaveTextBox.
            mLoadTextBox(tbModel, "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation", "Model", False)
            mLoadTextBox(tbManufacturer, "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation", "Manufacturer", False)
            mLoadTextBox(tbSHours, "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation", "SupportHours", False)
            mLoadTextBox(tbSPhone, "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation", "SupportPhone", False)
            mLoadTextBox(tbSURL, "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation", "SupportURL", False)
            mLoadTextBox(tbLOGO, "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation", "Logo", False)
            pbLogo.ImageLocation = tbLOGO.Text
            ' Filling the boxes raised TextChanged, and mCleanCheck then turned Save on. Turning
            ' it off here, after every load, keeps it off until the user edits something.
            btnSave.Enabled = False
            ' The size label shows only while no logo path is set.
            If tbLOGO.Text.Trim.Length = 0 Then
                btnLogoRemove.Enabled = False
            Else
                lblSize.Visible = False
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogo.Click
        Try
            ' Choosing a file only previews it and sets the path; the scaling and the OEMLOGO.BMP
            ' copy happen at Save.
            If ofdLogo.ShowDialog = Windows.Forms.DialogResult.OK Then
                pbLogo.ImageLocation = ofdLogo.FileName
                tbLOGO.Text = ofdLogo.FileName
                btnLogoRemove.Enabled = True
                lblSize.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnLogoRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogoRemove.Click
        ' Clearing the path makes Save store an empty Logo value, because the empty text no longer
        ' matches the loaded Tag.
        pbLogo.ImageLocation = String.Empty
        tbLOGO.Text = String.Empty
        btnLogoRemove.Enabled = False
        lblSize.Visible = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A failure in the steps below is shown instead of the success message, and the steps
        ' after it are not taken.
        Try
            mSaveTextBox(tbModel, "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation", "Model", False)
            mSaveTextBox(tbManufacturer, "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation", "Manufacturer", False)
            mSaveTextBox(tbSHours, "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation", "SupportHours", False)
            mSaveTextBox(tbSPhone, "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation", "SupportPhone", False)
            mSaveTextBox(tbSURL, "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation", "SupportURL", False)
            ' A path such as C:\Pics\logo.png gives fPath C:\Pics, so the Logo value becomes
            ' C:\Pics\OEMLOGO.BMP. Text with no backslash, such as an empty box, is saved
            ' unchanged.
            If tbLOGO.Text.LastIndexOf("\") >= 0 Then
                Dim fPath As String = tbLOGO.Text.Substring(0, tbLOGO.Text.LastIndexOf("\"))
                mResize(tbLOGO.Text)
                tbLOGO.Text = fPath + "\OEMLOGO.BMP"
            End If
            mSaveTextBox(tbLOGO, "SOFTWARE\Microsoft\Windows\CurrentVersion\OEMInformation", "Logo", False)
            pbLogo.ImageLocation = tbLOGO.Text
            MessageBox.Show("The settings have been saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads one string value into a text box; a value that is missing leaves the box empty, and
    ''' Tag ends up holding whatever was shown.
    ''' </summary>
    Public Sub mLoadTextBox(ByVal tb As Windows.Forms.TextBox, ByVal Key As String, ByVal ValueName As String, ByVal CurrentUser As Boolean)
        Dim Reg As Microsoft.Win32.RegistryKey
        tb.Text = String.Empty
        If mRegKeyExist(Key, ValueName, CurrentUser) Then
            ' CurrentUser True reads from HKEY_CURRENT_USER and False from HKEY_LOCAL_MACHINE;
            ' every call here passes False.
            If CurrentUser Then
                Reg = Win32.Registry.CurrentUser.OpenSubKey(Key)
            Else
                Reg = Win32.Registry.LocalMachine.OpenSubKey(Key)
            End If
            tb.Text = Reg.GetValue(ValueName)
            Reg.Close()
        End If
        tb.Tag = tb.Text
    End Sub

    ''' <summary>
    ''' Writes the box to the registry only when its text differs from Tag. A box loaded as Acme and
    ''' left untouched is skipped. CreateSubKey makes the key if it is missing, and any failure here
    ''' reaches the catch in btnSave_Click.
    ''' </summary>
    Public Sub mSaveTextBox(ByVal tb As Windows.Forms.TextBox, ByVal Key As String, ByVal ValueName As String, ByVal CurrentUser As Boolean)
        Dim Reg As Microsoft.Win32.RegistryKey
        If tb.Text <> tb.Tag Then
            If CurrentUser Then
                Reg = Win32.Registry.CurrentUser.CreateSubKey(Key)
            Else
                Reg = Win32.Registry.LocalMachine.CreateSubKey(Key)
            End If
            ' The stored value is trimmed, but Tag takes the untrimmed text, so Acme with a
            ' trailing space is stored as Acme.
            Reg.SetValue(ValueName, tb.Text.Trim, Win32.RegistryValueKind.String)
            Reg.Close()
            tb.Tag = tb.Text
        End If
    End Sub

    ''' <summary>
    ''' Reports whether the key has a value with this name, compared case-insensitively after
    ''' trimming. When the key is missing, Reg is Nothing, the exception from GetValueNames is
    ''' caught, and the result is False.
    ''' </summary>
    Public Function mRegKeyExist(ByVal Key As String, ByVal ValueName As String, ByVal CurrentUser As Boolean) As Boolean
        Dim R As Boolean = False
        Dim Reg As Microsoft.Win32.RegistryKey
        If CurrentUser = True Then
            Reg = Win32.Registry.CurrentUser.OpenSubKey(Key.Trim)
        Else
            Reg = Win32.Registry.LocalMachine.OpenSubKey(Key.Trim)
        End If
        Try
            For Each s As String In Reg.GetValueNames
                If s.ToLower = ValueName.Trim.ToLower Then
                    R = True
                    Exit For
                End If
            Next
            Reg.Close()
        Catch ex As Exception

        End Try
        Return R
    End Function

    Public Sub mResize(ByVal filename As String)
        Try
            ' The whole file is read into memory and closed before anything is written. This lets
            ' the source be OEMLOGO.BMP itself, which is the case when Save runs again on a path
            ' it already rewrote.
            Dim fs As New System.IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read)
            Dim btBytes(fs.Length) As Byte
            fs.Read(btBytes, 0, fs.Length)
            fs.Close()
            img = Image.FromStream(New IO.MemoryStream(btBytes))
            ' The image is stretched to exactly 120 by 120 whatever its original proportions.
            img = New Bitmap(img, New Size(120, 120))
            pbLogo.Image = img
            Dim ms As New IO.MemoryStream
            ' The scaled image is encoded as BMP in memory, then copied into a byte array for
            ' writing.
            img.Save(ms, Imaging.ImageFormat.Bmp)
            ms.Position = 0
            Dim btBitmap(ms.Length) As Byte
            ms.Read(btBitmap, 0, ms.Length)
            Dim fpath As String = filename.Substring(0, filename.LastIndexOf("\"))
            ' The bitmap goes next to the chosen file, and FileMode.Create replaces any existing
            ' OEMLOGO.BMP there. A failure goes on to Apply, which then saves no Logo value.
            Using fs2 As New IO.FileStream(fpath + "\OEMLOGO.BMP", IO.FileMode.Create, IO.FileAccess.Write)
                fs2.Write(btBitmap, 0, UBound(btBitmap))
                fs2.Close()
            End Using
        Catch ex As Exception
            ' The exception is rethrown unchanged, so btnSave_Click shows its message.
            Throw
        End Try

    End Sub

    Private Sub lbllVista_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbllVista.LinkClicked
        Try
            ' A failure to launch the link is ignored.
            Process.Start("http://www.softvendor.example")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClean.Click
        tbModel.Text = ""
        tbManufacturer.Text = ""
        tbSHours.Text = ""
        tbSPhone.Text = ""
        tbSURL.Text = ""
        tbLOGO.Text = ""
        ' Reusing the remove handler clears the preview, turns off Remove and shows the size
        ' label.
        Call btnLogoRemove_Click(sender, e)
        ' Clearing the boxes raised TextChanged, so Save is now on and an all-empty set of values
        ' can be saved.
        btnClean.Enabled = False
        btnSave.Focus()
    End Sub

    Private Sub mCleanCheck()
        ' Any edit turns Save on, even one that restores the loaded text.
        btnSave.Enabled = True
        ' Clean stays available while at least one box holds non-blank text after trimming.
        If tbModel.Text.Trim.Length = 0 And tbManufacturer.Text.Trim.Length = 0 And tbSHours.Text.Trim.Length = 0 And tbSPhone.Text.Trim.Length = 0 And tbSURL.Text.Trim.Length = 0 And tbLOGO.Text.Trim.Length = 0 Then
            btnClean.Enabled = False
        Else
            btnClean.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Every text box routes its change event here, so the button states follow any edit.
    ''' </summary>
    Private Sub tbModel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbModel.TextChanged
        Call mCleanCheck()

    End Sub

    Private Sub tbManufacturer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbManufacturer.TextChanged
        Call mCleanCheck()
    End Sub

    Private Sub tbSHours_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSHours.TextChanged
        Call mCleanCheck()
    End Sub

    Private Sub tbSPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSPhone.TextChanged
        Call mCleanCheck()
    End Sub

    Private Sub tbSURL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSURL.TextChanged
        Call mCleanCheck()
    End Sub

    Private Sub tbLOGO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLOGO.TextChanged
        Call mCleanCheck()
    End Sub

    Private Sub lblSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSize.Click

    End Sub

    Private Sub pbLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbLogo.Click

    End Sub

    Private Sub pbBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbBar.Click

    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click

    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub

    ''' <summary>
    ''' The dialog result is handled in btnLogo_Click after ShowDialog returns, so this handler
    ''' takes no action.
    ''' </summary>
    Private Sub ofdLogo_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ofdLogo.FileOk

    End Sub
End Class
