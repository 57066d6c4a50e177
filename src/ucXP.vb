''' <summary>
''' Edits an OEM branding logo bitmap and an INI file in the system folder, where the INI holds the
''' manufacturer, the model and numbered support lines. On load, the control shows any existing logo
''' and parses the INI into three text boxes. Save rewrites the whole INI from those boxes, while
''' the logo buttons write a resized bitmap or delete it at once. The TextChanged handlers keep the
''' buttons in step with the boxes: any edit enables Save, Clean stays enabled while any box has
''' text, and a blank manufacturer disables the model, support and logo controls.
''' </summary>
Public Class ucXP
    ''' <summary>
    ''' Holds the most recent logo after scaling, and the picture box shows this same object.
    ''' </summary>
    Dim img As Bitmap

    Private Sub ucXP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Try
            Dim FileName As String = Environment.GetFolderPath(Environment.SpecialFolder.System) & "\OEMLOGO.BMP"

            ' Save starts disabled, but filling the boxes below raises their TextChanged handlers,
            ' which can enable it again and also set Clean.
            btnSaveOEM.Enabled = False
            If System.IO.File.Exists(FileName) Then
                pbLogo.ImageLocation = FileName
                lblSize.Visible = False
                btnRLogo.Enabled = True
            Else
                ' lblSize shows whenever no logo file exists, and the remove button is enabled
                ' only while it does.
                lblSize.Visible = True
                btnRLogo.Enabled = False
            End If


            FileName = Environment.GetFolderPath(Environment.SpecialFolder.System) & "\OEMINFO.INI"

            If System.IO.File.Exists(FileName) Then

                Dim SR As System.IO.StreamReader
                SR = System.IO.File.OpenText(FileName)

                ' LF splits lines, so CR LF and LF files both load; the CR left on each piece is
                ' removed by the Trim calls below.
                Dim ary() = SR.ReadToEnd.Trim.Split(ControlChars.Lf)
                SR.Close()
                Dim i As Integer

                ' i is 1-based and indexes ary(i - 1), and the support block below advances i
                ' itself, so the outer loop resumes after the last line that block consumed.
                For i = 1 To ary.Length


                    ' The line must be longer than 13 characters, so "Manufacturer=" with no value
                    ' leaves the box unchanged, and a later Manufacturer= line overwrites an
                    ' earlier one.
                    If ary(i - 1).Trim.Length > 13 AndAlso ary(i - 1).Trim.Substring(0, 13) = "Manufacturer=" Then
                        tbManufacturer.Text = ary(i - 1).Trim.Substring(13, ary(i - 1).Trim.Length - 13)
                    End If

                    If ary(i - 1).Trim.Length > 6 AndAlso ary(i - 1).Trim.Substring(0, 6) = "Model=" Then
                        tbModel.Text = ary(i - 1).Trim.Substring(6, ary(i - 1).Trim.Length - 6)
                    End If

                    ' Line1 accepts an empty value because a length of 6 is enough, and the lines
                    ' after it are then read as Line2, Line3 and so on.
                    If ary(i - 1).Trim.Length >= 6 AndAlso ary(i - 1).Trim.Substring(0, 6) = "Line1=" Then
                        tbSupport.Text = ary(i - 1).Trim.Substring(6, ary(i - 1).Trim.Length - 6)

                        Dim j As Integer
                        i = i + 1

                        ' This is the remaining line count plus one, so j starting at 2 covers
                        ' each remaining line once; with 5 lines and Line1 fourth, i becomes 5 and
                        ' max = 5 - 5 + 2 = 2, so only Line2 is tried.
                        Dim max As Integer = ary.Length - i + 2
                        ' The count is capped at 999 because prefixes are only checked up to three
                        ' digits.
                        If max > 999 Then
                            max = 999
                        End If

                        For j = 2 To max

                            ' Short lines push j back below, so the loop can outrun the array, and
                            ' this check stops reading at its end.
                            If i <= ary.Length Then

                                If ary(i - 1).Trim.Length >= 6 Then
                                    ' The prefix width grows with the digit count: 6 characters
                                    ' for Line2 to Line9, 7 for two digits and 8 for three. A line
                                    ' whose prefix does not match the expected number is skipped
                                    ' but still uses up that number, so later lines match only if
                                    ' they follow in order.
                                    Select Case j
                                        Case 2 To 9
                                            If ary(i - 1).Trim.Substring(0, 6) = "Line" & j.ToString & "=" Then
                                                tbSupport.Text = tbSupport.Text & Environment.NewLine & ary(i - 1).Trim.Substring(6, ary(i - 1).Trim.Length - 6)
                                            End If
                                        Case 10 To 99
                                            If ary(i - 1).Trim.Length >= 7 AndAlso ary(i - 1).Trim.Substring(0, 7) = "Line" & j.ToString & "=" Then
                                                tbSupport.Text = tbSupport.Text & Environment.NewLine & ary(i - 1).Trim.Substring(7, ary(i - 1).Trim.Length - 7)
                                            End If
                                        Case 100 To 999
                                            If ary(i - 1).Trim.Length >= 8 AndAlso ary(i - 1).Trim.Substring(0, 8) = "Line" & j.ToString & "=" Then
                                                tbSupport.Text = tbSupport.Text & Environment.NewLine & ary(i - 1).Trim.Substring(8, ary(i - 1).Trim.Length - 8)
                                            End If
                                    End Select
                                Else
                                    ' A blank or short line does not use up a number, because j is
                                    ' decremented and the next line is checked against the same
                                    ' LineN; for example, Line2, a blank line, then Line3 still
                                    ' yields three lines.
                                    j = j - 1
                                End If

                                i = i + 1

                            End If
                        Next

                    End If

                Next

            End If

            ' With no manufacturer, the other fields and the logo group are locked, which is the
            ' same rule tbManufacturer_TextChanged applies.
            If tbManufacturer.Text.Trim.Length = 0 Then
                gbLOGO.Enabled = False
                tbModel.Enabled = False
                tbSupport.Enabled = False

                ' Clean is disabled only when all three boxes are blank.
                If tbModel.Text.Trim.Length = 0 And tbSupport.Text.Trim.Length = 0 Then
                    btnClean.Enabled = False
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub btnSaveOEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveOEM.Click


        Dim FileName As String = Environment.GetFolderPath(Environment.SpecialFolder.System) & "\OEMINFO.INI"

        Dim SW As System.IO.StreamWriter
        Dim i As Integer

        ' Trimming the box first drops leading and trailing blank lines, so no empty LineN entries
        ' are written at either end.
        tbSupport.Text = tbSupport.Text.Trim

        ' LF splits lines, so a box that ends lines with CR LF or with LF alone both work; the CR
        ' left on a piece is removed by the Trim below. An empty box still writes "Line1=".
        Dim ary() As String = tbSupport.Text.Split(ControlChars.Lf)

        ' CreateText replaces the whole file, so only the keys written below remain. A write
        ' failure closes the file and is shown instead of the success message.
        Try
            SW = System.IO.File.CreateText(FileName)
            Using SW
                SW.WriteLine("[General]")
                SW.WriteLine("Manufacturer=" & tbManufacturer.Text.Trim)
                SW.WriteLine("Model=" & tbModel.Text.Trim)
                SW.WriteLine("[Support Information]")


                ' Lines are numbered from 1 in box order, so "a" then "b" becomes Line1=a and
                ' Line2=b, which is the form the load parser reads back.
                For i = 1 To ary.Length

                    SW.Write("Line" & i.ToString & "=" & ary(i - 1).Trim & Environment.NewLine)

                Next

                SW.Flush()
                SW.Close()
            End Using

            MessageBox.Show("The settings have been saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub btnLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogo.Click

        If ofdLogo.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' The comparison ignores case, and choosing the current logo file itself does
                ' nothing.
                If Not ofdLogo.FileName.ToUpper = Environment.GetFolderPath(Environment.SpecialFolder.System).ToUpper & "\OEMLOGO.BMP" Then
                    Dim NewFileStream As New System.IO.FileStream(ofdLogo.FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    ' VB arrays are declared by their upper bound, so this array holds Length + 1
                    ' bytes, and Read fills only the first Length.
                    Dim NewBitmap(NewFileStream.Length) As Byte

                    NewFileStream.Read(NewBitmap, 0, NewFileStream.Length)
                    NewFileStream.Close()

                    ' Decoding from a memory copy leaves the picked file closed while the bitmap
                    ' is in use.
                    img = Bitmap.FromStream(New System.IO.MemoryStream(NewBitmap))

                    ' The image is scaled to exactly 172 by 114 pixels whatever the source's
                    ' aspect ratio, and the result is then re-encoded as a BMP.
                    img = New Bitmap(img, New System.Drawing.Size(172, 114))

                    Dim NewImg As New System.IO.MemoryStream

                    img.Save(NewImg, System.Drawing.Imaging.ImageFormat.Bmp)
                    NewImg.Position = 0
                    Dim NewBitmapFile(NewImg.Length) As Byte

                    NewImg.Read(NewBitmapFile, 0, NewImg.Length)

                    Using NewFile As New System.IO.FileStream(Environment.GetFolderPath(Environment.SpecialFolder.System) & "\OEMLOGO.BMP", System.IO.FileMode.Create, System.IO.FileAccess.Write)
                        ' UBound equals NewImg.Length here, so exactly the encoded bytes are
                        ' written and the extra array slot is left out.
                        NewFile.Write(NewBitmapFile, 0, UBound(NewBitmapFile))
                        NewFile.Close()
                    End Using

                    ' The new logo is shown only once it is written.
                    pbLogo.Image = img
                    lblSize.Visible = False
                    btnRLogo.Enabled = True
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub btnRLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRLogo.Click

        ' Clearing both ImageLocation and Image empties the box whether the logo came from the
        ' file at load or from the upload button.
        pbLogo.ImageLocation = ""
        pbLogo.Image = Nothing
        lblSize.Visible = True
        btnRLogo.Enabled = False
        ' The panel is reset first. A failed delete is shown, and the file is left in place.
        Try
            If pbLogo.ImageLocation.Trim.Length = 0 Then
                If My.Computer.FileSystem.FileExists(Environment.GetFolderPath(Environment.SpecialFolder.System) & "\OEMLOGO.BMP") = True Then
                    My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.System) & "\OEMLOGO.BMP")
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnClean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClean.Click
        ' Each assignment raises its TextChanged handler, so clearing the manufacturer disables
        ' the model, support and logo controls and enables Save; nothing is written to the INI
        ' until Save is clicked.
        tbModel.Text = ""
        tbManufacturer.Text = ""
        tbSupport.Text = ""
        btnClean.Enabled = False
        btnSaveOEM.Focus()
    End Sub

    Private Sub lbllXP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbllXP.LinkClicked
        Try
            ' Opens the page with the shell's default handler, and any failure is ignored
            ' silently.
            System.Diagnostics.Process.Start("http://www.vendor.example")
        Catch
        End Try
    End Sub

    Private Sub tbModel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbModel.TextChanged
        ' Any edit enables Save, including edits made in code at load or by Clean.
        btnSaveOEM.Enabled = True
        If tbModel.Text.Trim.Length = 0 And tbManufacturer.Text.Trim.Length = 0 And tbSupport.Text.Trim.Length = 0 Then
            btnClean.Enabled = False
        Else
            btnClean.Enabled = True
        End If
    End Sub

    Private Sub tbManufacturer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbManufacturer.TextChanged
        btnSaveOEM.Enabled = True
        If tbModel.Text.Trim.Length = 0 And tbManufacturer.Text.Trim.Length = 0 And tbSupport.Text.Trim.Length = 0 Then
            btnClean.Enabled = False
        Else
            btnClean.Enabled = True
        End If
        ' A blank manufacturer disables the dependent fields but keeps their text, so that text is
        ' still written on Save.
        If tbManufacturer.Text.Trim.Length = 0 Then
            gbLOGO.Enabled = False
            tbModel.Enabled = False
            tbSupport.Enabled = False
        Else
            gbLOGO.Enabled = True
            tbModel.Enabled = True
            tbSupport.Enabled = True
        End If

    End Sub

    Private Sub tbSupport_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSupport.TextChanged
        ' The same Save and Clean rule applies here as for the other two boxes.
        btnSaveOEM.Enabled = True
        If tbModel.Text.Trim.Length = 0 And tbManufacturer.Text.Trim.Length = 0 And tbSupport.Text.Trim.Length = 0 Then
            btnClean.Enabled = False
        Else
            btnClean.Enabled = True
        End If

    End Sub

End Class
