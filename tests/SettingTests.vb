''' <summary>
''' One test a job of the Option dialog, driven as the program drives it: SetInfo, show, act, GetInfo.
''' </summary>
Public Class SettingTests

    ''' <summary>
    ''' Used as SavePath by tests that never open the file, so it need not exist; the load test
    ''' expects the label to show it unchanged.
    ''' </summary>
    Private Const Memo As String = "/tmp/memo.txt"

    Private Shared Function Find(Of T As Control)(ByVal Form As Form, ByVal Name As String) As T
        ' Searches nested containers too and takes the first control with that name; if no control
        ' has the name, indexing the empty result throws.
        Return CType(Form.Controls.Find(Name, True)(0), T)
    End Function

    Private Shared Function Open(ByVal Info As SettingInfo) As Setting
        Dim Dlg As New Setting()
        Dlg.SetInfo(Info)
        ' Shown modelessly, so a test can read and change the controls right after SetInfo without
        ' a modal loop blocking it.
        Dlg.Show()
        Return Dlg
    End Function

    ''' <summary>
    ''' Calls Act on each tick of the modal loop that comes next, until it returns True.
    ''' </summary>
    Private Shared Sub EachTick(ByVal Act As Func(Of Boolean))
        ' A Windows Forms timer ticks on the UI thread, so its ticks only run while a message loop
        ' pumps, such as inside the ShowDialog or file dialog a later click starts.
        Dim Ticks As New Timer() With {.Interval = 100}
        AddHandler Ticks.Tick, Sub()
                                   If Act() Then Ticks.Stop()
                               End Sub
        Ticks.Start()
    End Sub

    ''' <summary>
    ''' In the file dialog that the next click opens, notes its folder, file name and filter, types Name
    ''' and clicks "Open". A message box that refuses the name is closed and noted, then the dialog cancelled.
    ''' </summary>
    Private Shared Sub ChooseFile(ByVal Name As String, ByVal Seen As List(Of String))
        EachTick(Function()
                     Dim Dlg = Application.OpenForms.Cast(Of Form)().First(Function(F) F.Text = "開くファイルを選択してください")
                     ' The folder box is a ComboBox subclass, the plain DropDown box holds the
                     ' file name, and the DropDownList box holds the filter; they are noted in
                     ' that order.
                     Dim Boxes = Dlg.Controls.OfType(Of ComboBox)().ToList()
                     Dim NameBox = Boxes.First(Function(B) B.GetType() Is GetType(ComboBox) AndAlso B.DropDownStyle = ComboBoxStyle.DropDown)
                     Seen.Add(Boxes.First(Function(B) B.GetType() IsNot GetType(ComboBox)).Text)
                     Seen.Add(NameBox.Text)
                     Seen.Add(Boxes.First(Function(B) B.DropDownStyle = ComboBoxStyle.DropDownList).Text)
                     NameBox.Text = Name
                     Dim Clicking = True
                     ' Set up before clicking Open, because a message box refusing the name would
                     ' block PerformClick in its own modal loop; this timer closes that box and
                     ' stops at the first tick after the click has returned.
                     EachTick(Function()
                                  ' Any open form other than the file dialog and the Setting form
                                  ' is taken to be the refusal box.
                                  Dim Box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(F) F IsNot Dlg AndAlso TypeOf F IsNot Setting)
                                  If Clicking AndAlso Box IsNot Nothing Then
                                      Box.Close()
                                      Seen.Add("refused")
                                  End If
                                  Return Not Clicking
                              End Function)
                     Dim Buttons = Dlg.Controls.OfType(Of Button)()
                     Buttons.First(Function(B) B.Text = "Open").PerformClick()
                     Clicking = False
                     ' A refused name leaves the file dialog open, so it is cancelled to let the
                     ' caller's click return.
                     If Dlg.DialogResult = DialogResult.None Then Buttons.First(Function(B) B.Text = "Cancel").PerformClick()
                     Return True
                 End Function)
    End Sub

    <Fact>
    Public Sub LoadShowsWhatSetInfoStored()
        For Each Flag In {True, False}
            Using Dlg = Open(New SettingInfo With {.SavePath = Memo, .b24Hour = Flag, .bDispWeek = Flag})
                Assert.Equal(Memo, Find(Of Label)(Dlg, "LabelSavePath").Text)
                Assert.Equal(Flag, Find(Of RadioButton)(Dlg, "RB_24Hour").Checked)
                Assert.Equal(Not Flag, Find(Of RadioButton)(Dlg, "RB_AmPm").Checked)
                Assert.Equal(Flag, Find(Of CheckBox)(Dlg, "ChkBox_Week").Checked)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub OpenChoosesAnExistingTxtFile()
        ' A fresh random folder makes a.txt and b.txt the only files that the filter lists.
        Dim Folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim First = Path.Combine(Folder, "a.txt"), Other = Path.Combine(Folder, "b.txt")
        File.WriteAllText(First, "")
        File.WriteAllText(Other, "")
        Dim Seen As New List(Of String)
        Using Dlg = Open(New SettingInfo With {.SavePath = First})
            ' Queued before the click, because the click blocks until the file dialog closes.
            ChooseFile("b.txt", Seen)
            Find(Of Button)(Dlg, "Button_SelectFolder").PerformClick()
            Assert.Equal(Other, Dlg.GetInfo().SavePath)
            Assert.Equal(Other, Find(Of Label)(Dlg, "LabelSavePath").Text)
            ' The missing name is refused, so SavePath keeps b.txt.
            ChooseFile("missing.txt", Seen)
            Find(Of Button)(Dlg, "Button_SelectFolder").PerformClick()
            Assert.Equal(Other, Dlg.GetInfo().SavePath)
        End Using
        Dim Dir = Path.GetFileName(Folder), Txt = "TXTファイル(*.txt)"
        ' Each dialog opens on the folder and name of the current SavePath, a.txt first and then
        ' b.txt; only the missing name adds "refused".
        Assert.Equal({Dir, "a.txt", Txt, Dir, "b.txt", Txt, "refused"}, Seen)
        Directory.Delete(Folder, True)
    End Sub

    <Fact>
    Public Sub RadioButtonsSetTheTimeFormat()
        Using Dlg = Open(New SettingInfo With {.SavePath = Memo, .b24Hour = True})
            ' PerformClick checks the radio button, and GetInfo reads the new choice at once.
            Find(Of RadioButton)(Dlg, "RB_AmPm").PerformClick()
            Assert.False(Dlg.GetInfo().b24Hour)
            Find(Of RadioButton)(Dlg, "RB_24Hour").PerformClick()
            Assert.True(Dlg.GetInfo().b24Hour)
        End Using
    End Sub

    <Fact>
    Public Sub CheckBoxSetsTheDayOfWeek()
        Using Dlg = Open(New SettingInfo With {.SavePath = Memo})
            ' The Checked property is set without a click, and GetInfo still follows it.
            Find(Of CheckBox)(Dlg, "ChkBox_Week").Checked = True
            Assert.True(Dlg.GetInfo().bDispWeek)
            Find(Of CheckBox)(Dlg, "ChkBox_Week").Checked = False
            Assert.False(Dlg.GetInfo().bDispWeek)
        End Using
    End Sub

    <Fact>
    Public Sub OkAndCancelCloseWithTheEditedCopy()
        For Each Result In {DialogResult.OK, DialogResult.Cancel}
            Dim Info As New SettingInfo With {.SavePath = Memo, .b24Hour = True}
            Using Dlg As New Setting()
                Dlg.SetInfo(Info)
                ' Queued before ShowDialog so the clicks run inside its modal loop.
                EachTick(Function()
                             Find(Of RadioButton)(Dlg, "RB_AmPm").PerformClick()
                             Find(Of Button)(Dlg, If(Result = DialogResult.OK, "Button_OK", "Button_Cancel")).PerformClick()
                             Return True
                         End Function)
                Assert.Equal(Result, Dlg.ShowDialog())
                Assert.False(Dlg.GetInfo().b24Hour)
                ' The object passed to SetInfo keeps b24Hour True even after OK, so callers must
                ' take the result from GetInfo.
                Assert.True(Info.b24Hour)
            End Using
        Next
    End Sub

End Class
