' Edits three settings in a dialog form: a text-file path, a 24-hour clock flag and a weekday
' display flag. The caller hands a SettingInfo to SetInfo before the form loads. Load copies it
' into the label, radio buttons and checkbox, and each control's handler writes changes back into
' the private copy. The caller reads the result with GetInfo. Because SettingInfo is a structure,
' both calls copy it, so the caller's value changes only when it takes GetInfo's result.
Imports System.IO

Public Structure SettingInfo
    Public SavePath As String
    Public b24Hour As Boolean
    Public bDispWeek As Boolean
End Structure

Public Class Setting

    '設定情報
    Private m_SettingInfo As SettingInfo

    Private Sub Setting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LabelSavePath.Text = m_SettingInfo.SavePath
        If m_SettingInfo.b24Hour = True Then
            RB_24Hour.Checked = True
        Else
            RB_AmPm.Checked = True

        End If
        If m_SettingInfo.bDispWeek = True Then
            ChkBox_Week.Checked = True
        End If
    End Sub

    Private Sub Button_SelectFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SelectFolder.Click
        Dim Dlg As New OpenFileDialog()

        'はじめのファイル名を指定する
        'はじめに「ファイル名」で表示される文字列を指定する
        Dlg.FileName = Path.GetFileName(m_SettingInfo.SavePath)
        'はじめに表示されるフォルダを指定する
        Dlg.InitialDirectory = Path.GetDirectoryName(m_SettingInfo.SavePath)
        '[ファイルの種類]でフィルタする
        Dlg.Filter = "TXTファイル(*.txt)|*.txt"
        'タイトルを設定する
        Dlg.Title = "開くファイルを選択してください"
        'ダイアログを閉じる前に現在のディレクトリを復元するようにする（デフォルトでFalse）
        Dlg.RestoreDirectory = True
        'ユーザーが存在しないパスやファイルを入力した場合は警告を表示する（デフォルトでTrue）
        Dlg.CheckFileExists = True
        'ユーザーが存在しないパスを指定したとき警告を表示する（デフォルトでTrue）
        Dlg.CheckPathExists = True


        'ダイアログボックスを表示する
        If Dlg.ShowDialog() = DialogResult.OK Then
            'OKボタンがクリックされたとき、選択されたファイル名を表示する
            m_SettingInfo.SavePath = Dlg.FileName
            ' Only reached on OK; cancelling leaves both the stored path and the label as they
            ' were.
            LabelSavePath.Text = m_SettingInfo.SavePath
        End If

    End Sub

    ''' <summary>
    ''' Must run before the form is shown, since Load reads m_SettingInfo to fill the controls.
    ''' </summary>
    Public Sub SetInfo(ByVal SettingInfo As SettingInfo)
        m_SettingInfo = SettingInfo
    End Sub

    Public Function GetInfo() As SettingInfo
        GetInfo = m_SettingInfo
    End Function

    Private Sub RB_24Hour_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_24Hour.CheckedChanged
        If RB_24Hour.Checked = True Then
            m_SettingInfo.b24Hour = True
        Else
            ' Writes False only when the other button is checked, so if neither is checked the
            ' flag keeps its last value.
            If RB_AmPm.Checked = True Then
                m_SettingInfo.b24Hour = False

            End If
        End If
    End Sub

    Private Sub ChkBox_Week_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBox_Week.CheckedChanged
        If ChkBox_Week.Checked = True Then
            m_SettingInfo.bDispWeek = True

        Else
            m_SettingInfo.bDispWeek = False
        End If

    End Sub

End Class
