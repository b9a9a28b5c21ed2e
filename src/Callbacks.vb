''' <summary>
''' Uploads a file to an FTP server in the background and reports the outcome in a message box.
''' UploadToCloud logs the upload in the MDI form's message list, then runs InitializeSend
''' asynchronously, passing its own delegate as the async state. CallbackMethod recovers that
''' delegate, completes the call with EndInvoke and shows the status text InitializeSend left in
''' txt.
''' </summary>
Module Callbacks
    Public Delegate Function AsyncDelegate(ByVal FileName As String, ByRef threadId As Integer) As String
    Public threadId As Integer
    <ThreadStatic()> Public txt As String

    Public Sub CallbackMethod(ByVal ar As IAsyncResult)
        Dim del As AsyncDelegate

        'get the delegate from the AsyncState
        'property
        del = CType(ar.AsyncState, AsyncDelegate)
        ' EndInvoke must be called on the same delegate instance that began the call, which is why
        ' it travels as the async state.
        Dim str As String = del.EndInvoke(threadId, ar)
        ' txt is thread-static, so this relies on the callback running on the worker thread that
        ' set it.
        MsgBox(txt, MsgBoxStyle.Information, "File Upload")

    End Sub

    Public Sub UploadToCloud(ByVal FileName As String)
        Dim fName As String = FileName
        Dim msg As String = ">Uploading " & ExtractName(FileName) & " to Server"
        With frmMDIForm
            .lstMessages.Items.Add(msg)
            .lstMessages.TopIndex = .lstMessages.Items.Count - 1
        End With
        Dim TaskDelegate As New AsyncDelegate(AddressOf InitializeSend)
        Dim Result As IAsyncResult = TaskDelegate.BeginInvoke(fName, threadId, AddressOf CallbackMethod, TaskDelegate)
    End Sub

    Public Function InitializeSend(ByVal FileName As String, ByRef threadId As Integer) As Boolean
        Dim sngTime As Single = DateAndTime.Timer

        If FileExists(FileName) Then
            Dim sFileName As String = ExtractName(FileName)
            Dim VSUserName As String = GetSetting("Power to Win 9.0", "Install", "UserName", "")
            Try
                ' If the ping gets no reply or the upload throws, txt holds the reason and the
                ' function falls through to return the default False.
                If My.Computer.Network.Ping("www.google.com") Then
                    My.Computer.Network.UploadFile(FileName, "ftp://upload.example/httpdocs/downloads/Data/" & sFileName, "<FTP_USER>", "<FTP_PASSWORD>", False, 15000)
                    Dim sngElap As Single = DateAndTime.Timer - sngTime
                    txt = "File Transfer Complete"
                    Return True
                Else
                    txt = "No Internet Connection"
                End If
            Catch ex As Exception
                txt = ex.Message
            End Try
        Else
            txt = "File Not Found"
        End If
    End Function

End Module
