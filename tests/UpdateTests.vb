Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Checks the update notice shown at start by routing the window's web requests through a local
''' proxy port. One test serves a page from the test folder and expects only the text between its
''' markers. The other leaves the port closed and expects the fixed message while the records still
''' load.
''' </summary>
Public Class UpdateTests

    ''' <summary>Opens the main window with WebClient's proxy on 127.0.0.1:port, as http_proxy does.</summary>
    Private Shared Function OpenThrough(desk As Desk, port As Integer) As formView
        ' The process-wide default proxy is put back in Finally so other tests do not send
        ' requests through this port.
        Dim before = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
        Try
            Return desk.Open()
        Finally
            WebRequest.DefaultWebProxy = before
        End Try
    End Function

    <Fact>
    Public Sub NoticeComesFromTheStandInsPage()
        Using desk As New Desk("main.txt", "", "index.html", "<p>//**" & vbLf & "新しい版があります。" & vbLf & "//--</p>")
            ' Port 0 lets the system pick a free port, and that port is read back from
            ' LocalEndpoint.
            Dim listener As New TcpListener(IPAddress.Loopback, 0)
            listener.Start()
            ' A background thread does not keep the test process alive if Serve is still blocked
            ' after the test ends.
            Dim server As New Threading.Thread(Sub() UpdateServer.UpdateServer.Serve(listener, Path.Combine(desk.Folder, "index.html"))) With {.IsBackground = True}
            server.Start()
            Try
                Dim view = OpenThrough(desk, CType(listener.LocalEndpoint, IPEndPoint).Port)
                ' Trim drops the line breaks that sit between the markers and the notice.
                Assert.Equal("新しい版があります。", view.TextBox5.Text.Trim())
            Finally
                listener.Stop()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub NothingListeningGivesTheFixedMessageAndStartsNormally()
        Using desk As New Desk("main.txt", "鈴木", "鈴木BPData.csv", StartTests.ThreeRecords)
            ' Binding and then stopping yields a port that nothing listens on, so the connection
            ' is refused at once.
            Dim listener As New TcpListener(IPAddress.Loopback, 0)
            listener.Start()
            Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
            listener.Stop()
            Dim view = OpenThrough(desk, port)
            Assert.Equal("更新情報を取得できません。", view.TextBox5.Text)
            ' A failed update check must not stop the records from loading.
            Assert.Equal(3, view.DataGridView1.RowCount)
        End Using
    End Sub
End Class
