''' <summary>
''' Uploads a file to an FTP server on a background thread and reports the outcome in a message box.
''' UploadToCloud logs a line to the main form's message list and scrolls it to the end. It then
''' starts InitializeSend through an asynchronous delegate, with CallbackMethod as the completion
''' callback. InitializeSend checks that the file exists and that a ping succeeds before uploading,
''' and leaves a status text in txt. Because txt is thread-static and the callback runs on the
''' worker thread that ran InitializeSend, CallbackMethod reads that same text when it ends the
''' call.
''' </summary>
Module Callbacks

Delegate Function AsyncDelegate(ByVal FileName As String, ByRef threadId As Integer) As String
Public threadId As Integer
<ThreadStatic()> Public txt As String

Public Sub CallbackMethod(ByVal ar As IAsyncResult)
    ' This represents the delegate to
    ' the current sync method
    Dim idelegate As AsyncDelegate = ar.AsyncState
    ' Call EndInvoke to get the result
    Dim strMsg As String = idelegate.EndInvoke(threadId, ar)
    ' Display the result
    MsgBox(txt, vbInformation, "File Upload")
End Sub

Public Sub UploadToCloud(FileName As String)
    Dim myCallback As AsyncCallback
    Dim tmpFileName As String
    Dim msg As String

    tmpFileName = FileName

    msg = ">Uploading " & ExtractName(FileName) & " to Server"
    frmMDIForm.lstMessages.Items.Add(msg)
    frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

    Dim del As New AsyncDelegate(AddressOf Callbacks.InitializeSend)
    ' Create the callback function object
    myCallback = AddressOf CallbackMethod
    ' Start the asynchronous call passing the
    ' callback and the object with info about the method
    Dim ar As IAsyncResult = del.BeginInvoke(tmpFileName, threadId, _
                myCallback, del)

End Sub

Public Function InitializeSend(FileName As String, ByRef threadId As Integer) As Boolean
    Dim FTime As Single, tmpTime As Single
    Dim tmpName As String

    FTime = DateAndTime.Timer
    If modGlobals.FileExists(FileName) = True Then
        tmpName = ExtractName(FileName)

        UserName = GetSetting("Power to Win 9.0", "Install", "UserName")

        Try
            If My.Computer.Network.Ping("www.google.com") = True Then

                My.Computer.Network.UploadFile(FileName, "ftp://files.example/httpdocs/downloads/Data/" & tmpName, "ftpuser", "YOUR_FTP_PASSWORD", False, 15000)
                tmpTime = DateAndTime.Timer - FTime
                txt = "File Transfer Complete"
                InitializeSend = True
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
