Imports System.IO
Imports System.Threading
Imports CommLib

''' <summary>
''' KeyenceHandy against the terminal stand-in (stubs/htcomm): the terminal is the folder named
''' by HT_TERMINAL_DIR, answering on the port HT_TERMINAL_PORT.
''' </summary>
Public Class HandyTests

    ''' <summary>
    ''' The environment variables tell the terminal which folder stands for its storage and which
    ''' port it answers on. With present False the folder is never created, so the terminal counts
    ''' as missing. The returned path is where files it receives appear.
    ''' </summary>
    Private Shared Function NewTerminal(port As Integer, present As Boolean) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "HvmTests", Guid.NewGuid().ToString("N"), "Terminal")
        If present Then Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("HT_TERMINAL_DIR", folder)
        Environment.SetEnvironmentVariable("HT_TERMINAL_PORT", port.ToString())
        Return folder
    End Function

    <Fact>
    Public Sub SearchConnectPutFileAndDisconnectRaiseTheirEventsInOrder()
        Dim st As SettingsMain = TestEnv.NewSettings()
        Dim terminal As String = NewTerminal(5, True)
        ' The slip number "12" is padded with spaces to five characters and ends with CRLF.
        File.WriteAllText(st.HtSendFolder & "denpyo.txt", "12   " & vbCrLf)
        Dim events As New List(Of String)
        Dim done As New ManualResetEventSlim()
        Dim ht As New KeyenceHandy With {.SendFolder = st.HtSendFolder}
        ' Each handler starts the next step: search, connect, put the file, disconnect. The test
        ' thread waits up to 10 seconds on done, which only OnDisconnected sets.
        AddHandler ht.OnSearched, Sub(s, e)
                                      events.Add("Searched " & e.result.ToString() & " " & e.num)
                                      ' The port found (e.num) is 5, the port the terminal was
                                      ' told to answer on, and it is saved to HtPortNo before
                                      ' connecting.
                                      st.HtPortNo = e.num
                                      ht.Connect = True
                                  End Sub
        AddHandler ht.OnConnected, Sub(s, e)
                                       events.Add("Connected " & e.result.ToString())
                                       ht.PutFile("denpyo.txt", "1:denpyo.txt")
                                   End Sub
        AddHandler ht.OnProcedureCompleted, Sub(s, e)
                                                events.Add("ProcedureCompleted " & e.result.ToString())
                                                ht.Connect = False
                                            End Sub
        AddHandler ht.OnDisconnected, Sub(s, e)
                                          events.Add("Disconnected " & e.result.ToString())
                                          done.Set()
                                      End Sub

        ht.SearchHT(Search_type.SEARCH_CRADLE_COM_ALL)

        Assert.True(done.Wait(10000))
        Assert.Equal({"Searched OK 5", "Connected OK", "ProcedureCompleted OK", "Disconnected OK"}, events)
        Assert.Equal("12   " & vbCrLf, File.ReadAllText(Path.Combine(terminal, "denpyo.txt")))
    End Sub

    <Fact>
    Public Sub MissingTerminalIsNotFoundAndCannotBeConnected()
        Dim st As SettingsMain = TestEnv.NewSettings()
        ' The folder is left uncreated, so the search fails. OnConnected is still raised, with a
        ' result other than OK.
        NewTerminal(5, False)
        st.HtPortNo = 5
        Dim searched As CommNumEventArgs = Nothing
        Dim connected As CommEventArgs = Nothing
        Dim done As New ManualResetEventSlim()
        Dim ht As New KeyenceHandy
        AddHandler ht.OnSearched, Sub(s, e)
                                      searched = e
                                      ht.Connect = True
                                  End Sub
        AddHandler ht.OnConnected, Sub(s, e)
                                       connected = e
                                       done.Set()
                                   End Sub

        ht.SearchHT(Search_type.SEARCH_CRADLE_COM_ALL)

        Assert.True(done.Wait(10000))
        Assert.NotEqual(BTCOMM_RESULT.OK, searched.result)
        Assert.NotEqual(BTCOMM_RESULT.OK, connected.result)
    End Sub

    ''' <summary>
    ''' 環境設定のハンディのページで 送信 を押し、通信が終わるまで待つ。出たメッセージボックスは
    ''' 表題を記録して閉じる（開いたままではテストが止まる）
    ''' </summary>
    Private Shared Function SendSlipNumber(ByVal frm As HViceMinister.frmSettings) As List(Of String)
        ' The button may sit on a tab page that is not shown, so the loop climbs its parents to
        ' the TabPage and selects it before the click.
        Dim btnSendDen As Button = CType(frm.Controls.Find("btnSendDen", True)(0), Button)
        ' ハンディのページを開く
        Dim page As Control = btnSendDen
        Do Until TypeOf page Is TabPage
            page = page.Parent
        Loop
        CType(page.Parent, TabControl).SelectedTab = CType(page, TabPage)
        Dim messages As New List(Of String)
        ' The timer runs every 200 ms and closes any form other than the settings form, so a
        ' message box cannot block the test thread.
        Using closer As New Windows.Forms.Timer With {.Interval = 200}
            AddHandler closer.Tick, Sub()
                                        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot frm).ToList()
                                            messages.Add(box.Text)
                                            box.Close()
                                        Next
                                    End Sub
            closer.Start()
            btnSendDen.PerformClick()
            Dim limit As Date = Now.AddSeconds(10)
            ' Messages are pumped while communication runs so the timer and the form's handlers
            ' get to run. The loop gives up after 10 seconds.
            Do While CommonValue.IsHandySendingAndReceiving AndAlso Now < limit
                Application.DoEvents()
                Thread.Sleep(10)
            Loop
        End Using
        ' The send button is enabled again once communication has finished, whether it succeeded
        ' or failed.
        Assert.True(btnSendDen.Enabled)
        Return messages
    End Function

    <Fact>
    Public Sub SettingsHandyPageSendsTheSlipNumberFileOnThePortShown()
        TestEnv.NewSettings()
        Dim terminal As String = NewTerminal(7, True)
        Using frm As New HViceMinister.frmSettings
            frm.Show()
            Application.DoEvents()
            ' Port 7 typed here matches the port the terminal answers on. The slip number 123
            ' arrives padded to "123  " with CRLF.
            frm.txtPorNo.Text = "7"
            frm.txtDenNo.Text = "123"
            Assert.Empty(SendSlipNumber(frm))
        End Using
        Assert.Equal("123  " & vbCrLf, File.ReadAllText(Path.Combine(terminal, "denpyo.txt")))
    End Sub

    <Fact>
    Public Sub RefusedFileEndsTheSessionAndCancelKeepsTheSavedPort()
        Dim saved As Integer = TestEnv.NewSettings().HtPortNo
        Dim terminal As String = NewTerminal(7, True)
        ' 同名のフォルダがあると端末はファイルを受け付けない
        Directory.CreateDirectory(Path.Combine(terminal, "denpyo.txt"))
        Using frm As New HViceMinister.frmSettings
            frm.Show()
            Application.DoEvents()
            frm.txtPorNo.Text = "7"
            frm.txtDenNo.Text = "123"
            ' The refused file shows one message box, titled with the communication error, and
            ' nothing else.
            Assert.Equal({"ハンディ通信エラー"}, SendSlipNumber(frm))
            ' After the error the form is usable again: Cancel is enabled and the cursor is back
            ' to the default.
            Assert.True(frm.btnCancel.Enabled)
            Assert.Equal(Cursors.Default, frm.Cursor)

            ' Once the folder is removed, the same form can send again without being reopened.
            Directory.Delete(Path.Combine(terminal, "denpyo.txt"))
            Assert.Empty(SendSlipNumber(frm))
            Assert.Equal("123  " & vbCrLf, File.ReadAllText(Path.Combine(terminal, "denpyo.txt")))
            ' 送信に使った画面のポートは、キャンセルでは設定に残らない
            frm.btnCancel.PerformClick()
        End Using
        ' The port typed on the form is used for the send but is not saved when the form is
        ' cancelled.
        Assert.Equal(saved, SettingsMain.Setting.HtPortNo)
    End Sub

End Class
