' Windows Forms under Mono takes one window at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the main window as a user would: controls are found by name, and the dialogs that a
' click opens are answered by a timer, since they are forms in Application.OpenForms.
Friend Module Ui

    Function ShowMain() As frmMain
        Dim f As New frmMain
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Function C(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ' Selects the tab at index i, which loads its panel, and returns the panel.
    Function Tab(ByVal f As frmMain, ByVal i As Integer) As Control
        Dim tabs = C(Of TabControl)(f, "tcMain")
        tabs.SelectedIndex = i
        Application.DoEvents()
        Return tabs.TabPages(i).Controls(0)
    End Function

    Class DialogAnswer
        Public Said As String
        Private Path As String
        Private ReadOnly ThenMessage As Boolean
        Private WithEvents Tmr As New Timer With {.Interval = 200}

        ' Answers the next dialog: an open-file dialog gets Path, a message box is closed and
        ' its text kept in Said. With thenMessage, the message box that follows the open-file
        ' dialog is answered too.
        Sub New(Optional ByVal path As String = Nothing, Optional ByVal thenMessage As Boolean = False)
            Me.Path = path
            Me.ThenMessage = thenMessage
            Tmr.Start()
        End Sub

        Private Sub Tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tmr.Tick
            For Each f As Form In Application.OpenForms
                If TypeOf f Is frmMain OrElse Not f.Visible Then Continue For
                Tmr.Stop()
                If Path Is Nothing Then
                    Said = f.GetType.GetProperty("UIAMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                    f.Close()
                Else
                    Dim name = (From cb In AllControls(f).OfType(Of ComboBox)() Where cb.Text = "").First
                    name.Text = Path
                    Dim open = (From b In AllControls(f).OfType(Of Button)() Where b.Text.Replace("&", "") = "Open").First
                    open.PerformClick()
                    If ThenMessage Then Path = Nothing : Tmr.Start()
                End If
                Exit Sub
            Next
        End Sub
    End Class

    Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ' A fresh temporary folder, made the working folder: there the XP panel's files are
    ' named \OEMINFO.INI and \OEMLOGO.BMP.
    Function NewWorkFolder() As String
        Dim d = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Directory.CreateDirectory(d)
        Directory.SetCurrentDirectory(d)
        Return d
    End Function

    Sub SavePng(ByVal path As String, ByVal w As Integer, ByVal h As Integer)
        Using b As New Bitmap(w, h)
            b.Save(path, Imaging.ImageFormat.Png)
        End Using
    End Sub

End Module
