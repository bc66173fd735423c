''' <summary>
''' Starts the Option dialog as its caller uses it: SetInfo, ShowDialog, then GetInfo.
''' </summary>
Module Program

    Sub Main(ByVal args As String())
        Dim Info As New SettingInfo()
        Info.SavePath = Path.GetFullPath(If(args.Length > 0, args(0), "memo.txt"))
        Info.b24Hour = True
        Info.bDispWeek = False

        Dim Dlg As New Setting()
        Dlg.SetInfo(Info)
        Dim Result As DialogResult = Dlg.ShowDialog()
        Info = Dlg.GetInfo()
        Console.WriteLine("{0} SavePath={1} b24Hour={2} bDispWeek={3}", Result, Info.SavePath, Info.b24Hour, Info.bDispWeek)
    End Sub

End Module
