Imports System.IO
Imports System.Threading
Imports Publics.Share.Util
Imports Publics.Share.WM.Util

''' <summary>Start and menu, and exit.</summary>
Public Class StartTests

    Friend Shared Sub WriteFacilityFile()
        ' The header line is copied from the template's first line and followed by one facility
        ' row; WriteSjis creates the folder.
        Ui.WriteSjis("medical/FWBA002.csv", File.ReadAllLines("template/FWBA002.csv", Common.ENCODING)(0), "13,1234567,1,0021312345,テスト産院")
    End Sub

    ''' <summary>Starts the menu with the facility file, as a registered clinic does.</summary>
    Friend Shared Function OpenMenu(Optional ByVal registered As Boolean = True) As frmMenu
        ' Unregistered starts delete the facility file. The menu is created and shown on the UI
        ' thread, and Open waits until its Load has run.
        If registered Then WriteFacilityFile() Else File.Delete("medical/FWBA002.csv")
        Dim menu As frmMenu = Nothing
        Ui.Run(Sub()
                   menu = New frmMenu()
                   Ui.Open(menu)
               End Sub)
        Return menu
    End Function

    <Fact>
    Public Sub StartWithFacilityFileShowsMenuAndExitLogsTheEnd()
        Dim menu As frmMenu = OpenMenu()
        Assert.Empty(Ui.Messages)
        Assert.Empty(Ui.Dialogs)
        ' The facility row's fields are read into shared info: code 13 gives 東京都, then the code
        ' 1234567, kind 1 gives 医科, and then the name.
        Assert.Equal("テスト産院", CommWMInfo.IryoKikanName)
        Assert.Equal("1234567", CommWMInfo.IryoKikanCd)
        Assert.Equal("医科", CommWMInfo.KabetsuName)
        Assert.Equal("東京都", CommWMInfo.TodofukenName)
        Assert.Equal("令和", menu.cmbSeikyuGengo.Text)
        Assert.Equal(Common.getDefaultYear(), menu.cmbSeikyuNen.SelectedValue)
        Assert.NotEqual("", menu.cmbSeikyuTuki.SelectedValue)
        Assert.StartsWith("お問い合わせ先", menu.txtToiawase.Text)
        Assert.True(menu.btnNewEntry.Enabled AndAlso menu.btnSearch.Enabled AndAlso menu.btnMakeFile.Enabled)
        Assert.Contains("MWMA0001I：", Ui.TodaysLog())
        Assert.Contains("MWMA0003I：" & menu.Text, Ui.TodaysLog())

        ' LastIndexOf takes the latest entries, because today's log also holds earlier runs; the
        ' closing entry with the menu title must come before the end entry.
        Ui.Run(Sub() menu.btnFinish.PerformClick())
        Dim log As String = Ui.TodaysLog()
        Assert.True(menu.IsDisposed)
        Assert.True(log.LastIndexOf("MWMA0004I：" & menu.Text) < log.LastIndexOf("MWMA0002I："))
    End Sub

    <Fact>
    Public Sub ContactLinkIsOpenedAndTheMenuKeepsRunning()
        Dim menu As frmMenu = OpenMenu()
        ' The link is taken from the contact text, from its scheme up to the next white space.
        Dim link As String = Text.RegularExpressions.Regex.Match(menu.txtToiawase.Text, "https?://\S+").Value
        Assert.NotEqual("", link)
        ' Raised as the box raises it for a click on the link; the handler's failure reaches the test.
        Ui.Run(Sub() GetType(RichTextBox).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(menu.txtToiawase, {New LinkClickedEventArgs(link)}))
        Assert.False(menu.IsDisposed)
        Ui.Run(Sub() menu.Close())
    End Sub

    <Fact>
    Public Sub UnhandledExceptionIsLoggedWithItsDetail()
        ' MyApplication is created through a non-public constructor, and its private handler is
        ' invoked by reflection inside Run, so the message box the handler shows is answered and
        ' counted.
        Dim appType As Type = GetType(frmMenu).Assembly.GetType("TORLARA.My.MyApplication")
        Dim app As Object = Activator.CreateInstance(appType, True)
        Dim failure As New InvalidOperationException("集計できません")
        Ui.Run(Sub() appType.GetMethod("Application_UnhandledException", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(app, {Nothing, New ApplicationServices.UnhandledExceptionEventArgs(False, failure)}))
        Assert.Single(Ui.Messages)
        Assert.Contains("System.InvalidOperationException: 集計できません", Ui.TodaysLog())
    End Sub

    <Fact>
    Public Sub StartWithoutFacilityFileOpensRegistrationAndKeepsEntryDisabled()
        Dim menu As frmMenu = OpenMenu(False)
        ' Without the file, one information box appears and the registration form opens modally;
        ' Ui closes that form because no handler is set. The same message stands in the menu's
        ' message area after its id.
        Assert.Equal({Message.GetMessage("MWMA0010I").MsgVal}, Ui.Messages)
        Assert.Equal({"frmMedicalInfo"}, Ui.Dialogs)
        Assert.False(menu.btnNewEntry.Enabled OrElse menu.btnSearch.Enabled OrElse menu.btnMakeFile.Enabled)
        Assert.True(menu.btnMedicalInfo.Enabled)
        Assert.Equal("MWMA0010I：" & Message.GetMessage("MWMA0010I").MsgVal, menu.rtbMessage.Text)
        Ui.Run(Sub() menu.Close())
    End Sub

    <Fact>
    Public Sub SecondMenuWhileTheFirstRunsWarnsAndCloses()
        Dim first As frmMenu = OpenMenu()
        ' Under Mono a named mutex is not shared between processes, so the second copy is started
        ' on another thread of this process.
        Dim second As frmMenu = Nothing
        ' Ui's timer skips forms of other threads, so the second copy's thread runs its own timer
        ' that calls AnswerDialogs to answer the warning. That thread is STA, as WinForms needs,
        ' and Join limits the wait to 30 seconds.
        Dim copy As New Thread(Sub()
                                   Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                                   AddHandler timer.Tick, AddressOf Ui.AnswerDialogs
                                   timer.Start()
                                   second = New frmMenu()
                                   Ui.Open(second)
                                   timer.Dispose()
                               End Sub)
        copy.SetApartmentState(ApartmentState.STA)
        copy.Start()
        Assert.True(copy.Join(30000))
        ' Messages was last cleared by the Run in OpenMenu, so it holds only the boxes answered
        ' since then, here the single warning.
        Assert.Equal({Message.GetMessage("MWMA0005W").MsgVal}, Ui.Messages)
        ' After the warning, the second copy is either disposed or not visible.
        Assert.True(second.IsDisposed OrElse Not second.Visible)
        Ui.Run(Sub() first.Close())
    End Sub

End Class
