#Region " Imports "

Imports System.IO
Imports System.Collections.Generic
Imports Microsoft.VisualBasic
Imports System.Net

#End Region

''' <summary>
''' Talks to a license server over TCP and turns its replies into status text, module flags and the
''' persisted LED setting. SendMessage1 is the single transport: it resolves the configured address
''' with a timed lookup through GetReverseDNS, connects over IPv4, sends one ASCII message framed
''' with "##" separators and an "&lt;EOF&gt;" marker, and returns the raw reply, or "0" on any
''' failure. CheckInLicense, CheckOutLicense and CheckLicenseStatus drop the reply's last five
''' characters, split the rest on "##", map the first field to a message, and update bValidLicense
''' and the LED setting. CheckMaxLeaseDays, RenewLease and GetServerDateTime use single-value
''' replies directly, and CheckLicenseStatus calls RenewLease when the server reports an added user.
''' </summary>
Module moduleLicense

#Region " Server Messaging "

    ' This code sends messages to the DalreLiaLM license server.  The message is sent as
    '  "Message##MachineName##UserName##<EOF>", or with a parameter as
    '  "Message##MachineName##UserName##Parameter##<EOF>", where:
    '
    '   "MachineName" is the Computer Name on the network
    '   "UserName" is the Logged On User - ie .\Administrator or DOMAIN\username

    Private Delegate Function GetHostEntryHandler(ByVal ip As String) As System.Net.IPHostEntry


    ''' <summary>
    ''' Read once when the module is first used and sent as the second field of every message, so
    ''' later changes to the computer name are not picked up by this field.
    ''' </summary>
    Public mMachineName As String = My.Computer.Name
    ''' <summary>
    ''' The logged-on user name, captured once like mMachineName, is sent as the third field of
    ''' every message.
    ''' </summary>
    Public mUserName As String = My.User.Name
    ''' <summary>
    ''' Built once from the current user's local application data folder, so each user profile gets
    ''' its own file path.
    ''' </summary>
    Friend _licenseFile As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & _
                               "\AuthenticatedApp\AuthenticatedApp.lic"
    ''' <summary>
    ''' Describes the latest SendMessage1 attempt as a failure text, a success text or a full
    ''' exception string; it is reset to empty only after the address lookup succeeds.
    ''' </summary>
    Public sServerConnectionStatus As String = ""

    ''' <summary>
    ''' Sends one framed request and returns the server's raw reply, with whatever trailer the
    ''' server appended still attached. Every failure inside becomes the return value "0" rather
    ''' than an exception, so callers must expect "0" in place of a normal reply.
    ''' </summary>
    Friend Function SendMessage1(ByVal pMessage As String, Optional ByVal pParameter As String = "") As String

        Try
            ' Machine name is the network name of the computer running the service.
            ' The code loops through the addresses of the server host, connects to the server 
            '  socket, sends the message to the server and returns the server's reply.

            Dim ipep As IPEndPoint
            Dim sock As Net.Sockets.Socket

            ' 1)  Validate there is a server ip address - if not quit routine
            If SettingsDalreLiaLM.Default.TcpAddress = "" Then
                sServerConnectionStatus = "Failed to Connect to DalreLiaLM Server" & _
                    " at " & SettingsDalreLiaLM.Default.TcpAddress & ":" & SettingsDalreLiaLM.Default.PortAddress
                Return "StatusCheckComputerNotFound" & "##" & mMachineName & "##" & mUserName & "##<EOF>"

            End If

            ' 2)  Validate Server is Running
            Dim host As IPHostEntry
            ' The lookup is bounded to 2000 ms by GetReverseDNS, which returns Nothing on timeout
            ' or lookup error instead of throwing.
            host = GetReverseDNS(SettingsDalreLiaLM.Default.TcpAddress, 2000)

            ' Cleared here so that, from this point on, the status describes only this attempt.
            sServerConnectionStatus = ""
            If host Is Nothing Then
                sServerConnectionStatus = "Failed to Connect to DalreLiaLM Server" & _
                    " at " & SettingsDalreLiaLM.Default.TcpAddress & ":" & SettingsDalreLiaLM.Default.PortAddress
                ' The outer Catch takes this exception, so the caller receives "0" while
                ' sServerConnectionStatus keeps the failure text set just above.
                Throw New ApplicationException("Failed to Connect to DalreLiaLM Server" & _
                    " at " & SettingsDalreLiaLM.Default.TcpAddress & ":" & SettingsDalreLiaLM.Default.PortAddress)

            End If

            ' Create an instance of a Socket object.
            sock = New Net.Sockets.Socket(Net.Sockets.AddressFamily.InterNetwork, _
               Net.Sockets.SocketType.Stream, Net.Sockets.ProtocolType.Tcp)

            ' Loop through the AddressList to obtain the supported AddressFamily. This is to avoid 
            ' an exception that occurs when the host IP Address is not compatible with the address family 
            ' (typical in the IPv6 case). Connect to the socket, using server name and port number

            Dim nPortID As Integer

            ' Only IPv4 addresses are tried because the socket was created for InterNetwork. The
            ' first IPv4 address either connects and jumps to the send step, or ends the method
            ' with "0", so at most one IPv4 address is attempted. If the list has no IPv4 entry,
            ' the loop ends unconnected, the Send below throws, and the outer Catch returns "0".
            For Each address As IPAddress In host.AddressList
                If address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork Then

                    ' The port is parsed from settings for each address; an empty or non-numeric
                    ' setting gives port 0, e.g. "5000" gives 5000 but "50a0" gives 0.
                    If SettingsDalreLiaLM.Default.PortAddress = "" Then
                        nPortID = 0
                    ElseIf IsNumeric(SettingsDalreLiaLM.Default.PortAddress) Then
                        nPortID = CInt(SettingsDalreLiaLM.Default.PortAddress)
                    Else
                        nPortID = 0
                    End If

                    ipep = New IPEndPoint(address, nPortID)
                    Try


                        ' The connect is started asynchronously so it can be abandoned after a
                        ' 2000 ms wait instead of blocking for the system's own connect timeout.
                        Dim ar As IAsyncResult = sock.BeginConnect(ipep, Nothing, Nothing)
                        Dim blnSuccess As Boolean = ar.AsyncWaitHandle.WaitOne(2000, True)
                        If Not blnSuccess Then
                            ' The socket is closed before throwing; the inner Catch then
                            ' overwrites the status just set with the exception string and returns
                            ' "0".
                            sock.Close()
                            sServerConnectionStatus = "Failed to Connect to Server at " & SettingsDalreLiaLM.Default.TcpAddress & ":" & SettingsDalreLiaLM.Default.PortAddress
                            Throw New ApplicationException("Failed to Connect to DalreLiaLM Server" & _
                                " at " & SettingsDalreLiaLM.Default.TcpAddress & ":" & SettingsDalreLiaLM.Default.PortAddress)

                        End If

                        sServerConnectionStatus = "Connected to DalreLiaLM Server" & _
                                " at " & SettingsDalreLiaLM.Default.TcpAddress & ":" & SettingsDalreLiaLM.Default.PortAddress
                        ' Leaves the loop with the connected socket and continues at the send
                        ' step.
                        GoTo ConnectedOK


                    Catch e As Exception
                        ' Any failure in the connect attempt, including the timeout thrown above,
                        ' ends the method here with "0" and the full exception text as status,
                        ' without moving on to the next address.
                        sServerConnectionStatus = e.ToString
                        System.Diagnostics.Debug.WriteLine(e.ToString)
                        Return "0"

                    End Try
                End If
            Next

ConnectedOK:

            ' 3) Process request

            Dim myparameter As String = ""
            If pParameter = "" Then
                myparameter = "##<EOF>"
            Else
                myparameter = "##" & pParameter & "##" & "<EOF>"
            End If

            ' VB array bounds are inclusive, so this buffer holds 1025 bytes, the most one reply
            ' can deliver here.
            Dim Buffer(1024) As [Byte]
            Dim SendMessage As String = pMessage & "##" & mMachineName & "##" & mUserName & myparameter


            ' Format the string as an Ascii byte code, so you can send
            ' it to the server using the socket
            Dim message() As Byte
            ' ASCII encoding replaces any character outside the 7-bit range, such as an accented
            ' user name, with "?" before it is sent.
            message = System.Text.ASCIIEncoding.ASCII.GetBytes(SendMessage)

            ' Send the message to the server
            Dim sent As Integer = sock.Send(message)

            ' Receive the reply from the server in Ascii encoding
            Dim received As Integer = sock.Receive(Buffer)
            Dim ReceiveMessage As String
            ' Decodes exactly the number of bytes that the single Receive call returned.
            ReceiveMessage = System.Text.ASCIIEncoding.ASCII.GetString(Buffer, 0, received)

            ' Close the socket connection to the server.
            sock.Shutdown(Net.Sockets.SocketShutdown.Both)

            ' Close the Socket
            sock.Close()
            ' Returned unchanged. The check-in, check-out and status parsers strip the last five
            ' characters as the trailer, while the max-lease, renewal and date-time callers use
            ' the reply directly.
            Return ReceiveMessage

        Catch x As Exception
            ' Lookup failures, send or receive errors and an unconnected socket all end here with
            ' "0".
            Debug.WriteLine(x.ToString)
            Return "0"
        End Try

    End Function

#End Region


#Region "License Checkin Checkout Status"

    ''' <summary>
    ''' Asks the server to release this machine and user's license and turns the reply into a
    ''' display message. Only the lease cases change the LED setting, and the setting is saved once
    ''' after any reply that gets through Remove and Split, recognised or not.
    ''' </summary>
    Friend Function CheckInLicense() As String
        Dim _ReturnMsg As String = ""
        Dim _returnvalue1 As String = ""
        Dim _returnArray() As String
        Try
            _returnvalue1 = SendMessage1("CHECKINLICENSEREQUEST")
            Try
                ' Drops the last five characters on the assumption that they are "<EOF>". A reply
                ' shorter than five characters, such as the "0" failure result, makes Remove
                ' throw, and the inner Catch returns "Checkin: Failed - " plus the exception
                ' message.
                _returnvalue1 = _returnvalue1.Remove(_returnvalue1.Length - 5, "<EOF>".Length)
                _returnArray = Split(_returnvalue1, "##")
                If _returnArray.Length > 0 Then
                    ' Codes are compared after UCase, so the server's letter case does not matter;
                    ' elements 1 and 2 are the echoed machine and user, and element 3 is a date
                    ' where the reply has one.
                    Select Case UCase(_returnArray(0))
                        Case "CHECKINSUCCESSFUL"
                            If _returnArray.Length > 2 Then
                                ' VB does not treat backslash as an escape, so "\\" puts two
                                ' backslash characters between machine and user.
                                _ReturnMsg = "Checkin: Complete for " & _returnArray(1) & "\\" & _returnArray(2)
                            Else
                                _ReturnMsg = "Checkin: Complete"
                            End If
                        Case "CHECKINLEASERETURNED"
                            If _returnArray.Length > 2 Then
                                _ReturnMsg = "Checkin: Lease Terminated for " & _returnArray(1) & "\\" & _returnArray(2)
                            Else
                                _ReturnMsg = "Checkin: Lease Terminated"
                            End If
                            ' A returned lease clears the LED setting; the Save below persists it.
                            SettingsDalreLiaLM.Default.LED = Nothing
                        Case "CHECKINLEASEEXPIRED"
                            If _returnArray.Length > 3 Then
                                _ReturnMsg = "Checkin: Lease Expired for " & _returnArray(1) & "\\" & _returnArray(2) & " - Expired Date:" & _returnArray(3)
                                SettingsDalreLiaLM.Default.LED = Nothing
                            Else
                                _ReturnMsg = "Checkin: Lease Expired"
                                SettingsDalreLiaLM.Default.LED = Nothing
                            End If
                        Case "CHECKINLEASERESET"
                            If _returnArray.Length > 3 Then
                                _ReturnMsg = "Checkin: Lease Reset for " & _returnArray(1) & "\\" & _returnArray(2) & " - New Expire Date:" & _returnArray(3)
                                ' The fourth field is stored as sent, without an IsDate check;
                                ' with fewer fields the LED setting is left as it was.
                                SettingsDalreLiaLM.Default.LED = _returnArray(3)
                            Else
                                _ReturnMsg = "Checkin: Lease Reset"

                            End If
                        Case "CHECKINLEASECURRENT"
                            If _returnArray.Length > 3 Then
                                _ReturnMsg = "Checkin: Lease Current for " & _returnArray(1) & "\\" & _returnArray(2) & " - Current Expire Date:" & _returnArray(3)
                            Else
                                _ReturnMsg = "Checkin: Lease Current"
                            End If
                        Case "CHECKINFAILEDCOMPUTERNOTFOUND"
                            If _returnArray.Length > 2 Then
                                _ReturnMsg = "Checkin: Computer Not Found for" & _
                                                _returnArray(1) & "\\" & _returnArray(2)
                            Else
                                _ReturnMsg = "Checkin:  Computer Not Found"
                            End If
                        Case "CHECKINFAILEDINVALIDCOMPUTERNAME"
                            _ReturnMsg = "Checkin: Failed - Invalid Computer Name"
                        Case "CHECKINFAILEDMISSINGPARAMETERS"
                            _ReturnMsg = "Checkin: Failed - Missing Parameters"
                        Case "CHECKINFAILEDINVALIDPARAMETERS"
                            _ReturnMsg = "Checkin: Failed - Invalid Parameters"
                        Case Else
                            _ReturnMsg = "Checkin: Failed - Unknown Error"
                    End Select
                End If
                ' Reached for every reply that gets through Remove and Split; the exception paths
                ' below return without saving.
                SettingsDalreLiaLM.Default.Save()
                Return _ReturnMsg

            Catch ex As Exception
                _ReturnMsg = "Checkin: Failed - " & ex.Message
                Return _ReturnMsg
            End Try
        Catch ex As Exception
            _ReturnMsg = "Checkin: Failed - " & ex.Message
            Return _ReturnMsg
        End Try
    End Function

    ''' <summary>
    ''' Runs Dns.GetHostEntry on a delegate thread so the caller can give up after timeout
    ''' milliseconds. It returns the host entry, or Nothing when the wait expires.
    ''' </summary>
    Public Function GetReverseDNS(ByVal ip As String, ByVal timeout As Integer) As IPHostEntry
        Try
            Dim ipHostEntryHandler As New GetHostEntryHandler(AddressOf Dns.GetHostEntry)

            Dim ar As IAsyncResult = ipHostEntryHandler.BeginInvoke(ip, Nothing, Nothing)
            If ar.AsyncWaitHandle.WaitOne(timeout, False) Then
                'IAsyncResult.WaitHandle.WaitOne returns True if the call completes before the timeout. 
                'If this test WaitHandle.WaitOne returns False, the call has timed out.
                Return ipHostEntryHandler.EndInvoke(ar)
            Else
                ' Call timed out.
                Return Nothing
            End If
        Catch ex As Exception
            ' Any exception, including a lookup error rethrown by EndInvoke, maps to Nothing,
            ' which SendMessage1 treats as an unreachable server.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Requests a license for this machine and user. bValidLicense is reset to False first and set
    ''' True only for LEASERESET, LEASEOK, CHECKOUTSUCCESSFUL and CHECKOUTEXISTINGUSERADDED, so a
    ''' network failure, a parse exception or any other code leaves it False.
    ''' </summary>
    Friend Function CheckOutLicense() As String
        Dim _ReturnMsg As String = ""
        bValidLicense = False
        Dim _returnvalue1 As String = ""
        Dim _returnArray() As String
        Try
            _returnvalue1 = SendMessage1("CHECKOUTLICENSEREQUEST")
            Try
                ' Same trailer stripping as in CheckInLicense; the "0" failure reply throws here
                ' and yields "Checkout Failed: " plus the exception message.
                _returnvalue1 = _returnvalue1.Remove(_returnvalue1.Length - 5, "<EOF>".Length)
                _returnArray = Split(_returnvalue1, "##")
                If _returnArray.Length > 0 Then
                    Select Case UCase(_returnArray(0))
                        ' A forced check-in clears the LED setting and leaves bValidLicense False.
                        Case "LEASEFORCECHECKIN"
                            If _returnArray.Length > 2 Then
                                _ReturnMsg = "Lease Terminated for " & _returnArray(1) & "\\" & _returnArray(2)
                            Else
                                _ReturnMsg = "Lease Terminated"
                            End If
                            SettingsDalreLiaLM.Default.LED = Nothing
                        Case "LEASEEXPIRED"
                            If _returnArray.Length > 3 Then
                                _ReturnMsg = "Lease Expired for " & _returnArray(1) & "\\" & _returnArray(2) & " - Expired Date:" & _returnArray(3)
                                ' The date is stored only when IsDate accepts it; otherwise the
                                ' setting is cleared, so an expired reply whose fourth field reads
                                ' "n/a" leaves no LED value.
                                If IsDate(_returnArray(3)) Then
                                    SettingsDalreLiaLM.Default.LED = _returnArray(3)
                                Else
                                    SettingsDalreLiaLM.Default.LED = Nothing
                                End If
                            Else
                                SettingsDalreLiaLM.Default.LED = Nothing
                                _ReturnMsg = "Lease Expired"
                            End If

                        Case "LEASERESET"
                            If _returnArray.Length > 3 Then
                                _ReturnMsg = "Lease Reset for " & _returnArray(1) & "\\" & _returnArray(2) & " - New Expire Date:" & _returnArray(3)
                                If IsDate(_returnArray(3)) Then
                                    SettingsDalreLiaLM.Default.LED = _returnArray(3)
                                Else
                                    SettingsDalreLiaLM.Default.LED = Nothing
                                End If
                            Else
                                SettingsDalreLiaLM.Default.LED = Nothing
                                _ReturnMsg = "Lease Reset"

                            End If
                            ' A reset counts as a valid license even when the reply carried no
                            ' date and the LED setting was cleared.
                            bValidLicense = True
                        Case "LEASEOK"
                            If _returnArray.Length > 3 Then
                                _ReturnMsg = "Lease OK for " & _returnArray(1) & "\\" & _returnArray(2) & " - Current Expire Date:" & _returnArray(3)
                                ' Here, unlike the reset case, an unparseable date leaves the
                                ' existing LED value in place.
                                If IsDate(_returnArray(3)) Then
                                    SettingsDalreLiaLM.Default.LED = _returnArray(3)
                                End If
                            Else
                                _ReturnMsg = "Lease OK"
                            End If
                            bValidLicense = True
                        Case "CHECKOUTSUCCESSFUL"
                            If _returnArray.Length > 2 Then
                                _ReturnMsg = "Checkout Successful for " & _returnArray(1) & "\\" & _returnArray(2)
                            Else
                                _ReturnMsg = "Checkout Successful"
                            End If
                            bValidLicense = True
                        Case "CHECKOUTEXISTINGUSERADDED"
                            If _returnArray.Length > 2 Then
                                _ReturnMsg = "Checkout Successful (Added User) for " & _returnArray(1) & "\\" & _returnArray(2)
                            Else
                                _ReturnMsg = "Checkout Successful (Added User)"
                            End If
                            bValidLicense = True
                        Case "CHECKOUTFAILEDLICENSENOTAVAILABLE"
                            If _returnArray.Length > 2 Then
                                _ReturnMsg = "Checkout Failed, License Not Available for " & _returnArray(1) & "\\" & _returnArray(2)
                            Else
                                _ReturnMsg = "Checkout Failed, License Not Available"
                            End If
                        Case "CHECKOUTFAILEDINVALIDCOMPUTERNAME"
                            _ReturnMsg = "Checkout Failed, Invalid Computer Name"
                        Case "CHECKOUTFAILEDMISSINGPARAMETERS"
                            _ReturnMsg = "Checkout Failed, Invalid Missing Parameters"
                        Case "CHECKOUTFAILEDINVALIDPARAMETERS"
                            _ReturnMsg = "Checkout Failed, Invalid Parameters"
                        ' Unrecognised codes still produce a failure message naming machine and
                        ' user when at least three fields came back.
                        Case Else
                            If _returnArray.Length > 2 Then
                                _ReturnMsg = "Checkout Failed for " & _returnArray(1) & "\\" & _returnArray(2)
                            Else
                                _ReturnMsg = "Checkout Failed"
                            End If
                    End Select
                End If
                ' Persists any LED change made above; the parse-exception paths return without
                ' saving.
                SettingsDalreLiaLM.Default.Save()
                Return _ReturnMsg

            Catch ex As Exception
                _ReturnMsg = "Checkout Failed: " & ex.Message
                Return _ReturnMsg
            End Try
        Catch ex As Exception
            _ReturnMsg = "Checkout Failed: " & ex.Message
            Return _ReturnMsg
        End Try
    End Function

    ''' <summary>
    ''' Asks the server for this machine and user's current status. bValidLicense starts False and
    ''' is set True only for STATUSCHECKSUCCESSFUL, STATUSLEASERESET, STATUSLEASEOK and
    ''' STATUSCHECKADDUSER. There is no single save at the end, so each case that changes the LED
    ''' setting saves it itself.
    ''' </summary>
    Friend Function CheckLicenseStatus() As String
        Dim _ReturnMsg As String = ""
        bValidLicense = False
        Dim _returnvalue1 As String = ""
        Dim _returnArray() As String


        Try
            _returnvalue1 = SendMessage1("USERCHECKSTATUS")
            Try
                ' The "0" failure reply is shorter than the five-character trailer, so Remove
                ' throws and the inner Catch returns "Status: Failed - " plus the exception
                ' message.
                _returnvalue1 = _returnvalue1.Remove(_returnvalue1.Length - 5, "<EOF>".Length)
                _returnArray = Split(_returnvalue1, "##")
                If _returnArray.Length > 0 Then
                    Select Case UCase(_returnArray(0))
                        Case "STATUSCHECKSUCCESSFUL"
                            If _returnArray.Length > 2 Then
                                _ReturnMsg = "Status: Check OK for " & _returnArray(1) & "\\" & _returnArray(2)
                            Else
                                _ReturnMsg = "Status: Check OK"
                            End If
                            bValidLicense = True
                        Case "STATUSLEASECHECKINFORCED"
                            If _returnArray.Length > 2 Then
                                _ReturnMsg = "Status: Lease Terminated for " & _returnArray(1) & "\\" & _returnArray(2)
                            Else
                                _ReturnMsg = "Status: Lease Terminated"
                            End If
                            SettingsDalreLiaLM.Default.LED = Nothing
                            SettingsDalreLiaLM.Default.Save()
                        Case "STATUSLEASEEXPIRED"
                            If _returnArray.Length > 3 Then
                                _ReturnMsg = "Status: Lease Expired for " & _returnArray(1) & "\\" & _returnArray(2) & " - Expired Date:" & _returnArray(3)

                            Else
                                _ReturnMsg = "Status: Lease Expired"
                            End If
                            SettingsDalreLiaLM.Default.LED = Nothing
                            SettingsDalreLiaLM.Default.Save()
                        Case "STATUSLEASERESET"
                            If _returnArray.Length > 3 Then
                                _ReturnMsg = "Status: Lease Reset for " & _returnArray(1) & "\\" & _returnArray(2) & " - New Expire Date:" & _returnArray(3)
                                ' A valid date replaces the LED value and anything else clears it.
                                ' The save is on this branch only, so a reset reply without a date
                                ' changes nothing stored.
                                If IsDate(_returnArray(3)) Then
                                    SettingsDalreLiaLM.Default.LED = _returnArray(3)
                                Else
                                    SettingsDalreLiaLM.Default.LED = Nothing
                                End If
                                SettingsDalreLiaLM.Default.Save()
                            Else
                                _ReturnMsg = "Status: Lease Reset"
                            End If
                            bValidLicense = True
                        Case "STATUSLEASEOK"
                            If _returnArray.Length > 3 Then
                                _ReturnMsg = "Status: Lease OK for " & _returnArray(1) & "\\" & _returnArray(2) & " - Current Expire Date:" & _returnArray(3)
                                ' An unparseable date keeps the current LED value, but the setting
                                ' is still saved.
                                If IsDate(_returnArray(3)) Then
                                    SettingsDalreLiaLM.Default.LED = _returnArray(3)
                                End If
                                SettingsDalreLiaLM.Default.Save()
                            Else
                                _ReturnMsg = "Status: Lease OK"
                            End If
                            bValidLicense = True
                        Case "STATUSCHECKINFORCED"
                            If _returnArray.Length > 2 Then
                                _ReturnMsg = "Status: Checkin Forced for " & _returnArray(1) & "\\" & _returnArray(2)
                            Else
                                _ReturnMsg = "Status: Checkin forced"
                            End If
                        Case "STATUSCHECKADDUSER"
                            If _returnArray.Length > 2 Then
                                ' When an LED value is stored, RenewLease asks the server to lease
                                ' out to that date. RenewLease itself writes and saves the
                                ' server's answer, and its returned text is not used here.
                                If SettingsDalreLiaLM.Default.LED <> Nothing Then

                                    RenewLease(SettingsDalreLiaLM.Default.LED)

                                    _ReturnMsg = "Status: Lease Found, Added Lease for " & _returnArray(1) & "\\" & _returnArray(2)

                                Else
                                    _ReturnMsg = "Status: Not Found, Added " & _returnArray(1) & "\\" & _returnArray(2)

                                End If
                            Else
                                If SettingsDalreLiaLM.Default.LED <> Nothing Then
                                    RenewLease(SettingsDalreLiaLM.Default.LED)

                                    _ReturnMsg = "Status:  Lease Not Found, Added User Lease"
                                Else
                                    _ReturnMsg = "Status:  Not Found, Added User"
                                End If
                            End If
                            ' Added-user replies count as valid whether or not a lease was
                            ' renewed.
                            bValidLicense = True
                        Case "STATUSCHECKCOMPUTERNOTFOUND"
                            If _returnArray.Length > 2 Then
                                _ReturnMsg = "Status: Computer Not Found, License Not Available for  " & _
                                        _returnArray(1) & "\\" & _returnArray(2)
                            Else
                                _ReturnMsg = "Status:  Computer Not Found, License Not Available"
                            End If
                        Case "STATUSCHECKINVALIDCOMPUTERNAME"
                            _ReturnMsg = "Status: Failed - Invalid Computer Name"
                        Case "STATUSCHECKMISSINGPARAMETERS"
                            _ReturnMsg = "Status: Failed - Missing Parameters"
                        Case "STATUSCHECKINVALIDPARAMETERS"
                            _ReturnMsg = "Status: Failed - Invalid Parameters"
                        Case Else
                            _ReturnMsg = "Status: Failed - Unknown Error"
                    End Select
                End If
                Return _ReturnMsg
            Catch ex As Exception
                _ReturnMsg = "Status: Failed - " & ex.Message
                Return _ReturnMsg
            End Try
        Catch ex As Exception
            _ReturnMsg = "Status: Failed - " & ex.Message
            Return _ReturnMsg
        End Try
    End Function

#End Region

#Region " Max Lease Days "

    ''' <summary>
    ''' Reads the server's lease-day limit into MaxLeaseDays. The reply is used raw, without trailer
    ''' stripping, so only a reply that is entirely numeric is accepted as a value.
    ''' </summary>
    Friend Function CheckMaxLeaseDays() As Boolean
        Try
            Dim _returnvalue1 As String = SendMessage1("GETMAXLEASEDAYS")
            ' The "0" that SendMessage1 returns on connection failure also passes IsNumeric, so
            ' that case sets MaxLeaseDays to 0 and returns True; non-numeric text sets 0 and
            ' returns False.
            If IsNumeric(_returnvalue1) Then
                MaxLeaseDays = CInt(_returnvalue1)
            Else
                MaxLeaseDays = 0
                Return False
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

#Region " Renew Lease "

    ''' <summary>
    ''' Sends the requested end date as the parameter field. The server's answer is stored in the
    ''' LED setting when it is a date, and the setting is cleared otherwise; both outcomes are saved
    ''' before the message is returned.
    ''' </summary>
    Friend Function RenewLease(ByVal pLED As Date) As String
        Try
            ' Date.ToString uses the current culture's format, so the server receives the date in
            ' this machine's regional format.
            Dim _LeaseExtensionDateTo As String = pLED.ToString
            Dim _CheckLicenseReturn As String = SendMessage1("LEASEOUTLICENSEREQUEST", _LeaseExtensionDateTo)

            Dim _retmsg As String
            ' Example: a reply of "0" after a connection failure is not a date, giving "Invalid
            ' Lease Renewal: 0" and a cleared LED setting.
            If IsDate(_CheckLicenseReturn) Then
                _retmsg = "Lease Renewed to " & _CheckLicenseReturn
                ' The string is converted to Date implicitly; the IsDate test above lets this
                ' conversion succeed.
                Dim _newdate As Date = _CheckLicenseReturn
                SettingsDalreLiaLM.Default.LED = _newdate

            Else
                _retmsg = "Invalid Lease Renewal: " & _CheckLicenseReturn
                SettingsDalreLiaLM.Default.LED = Nothing

            End If
            SettingsDalreLiaLM.Default.Save()
            Return _retmsg
        Catch ex As Exception
            ' On an exception only the message text is returned and nothing is saved.
            Return ex.Message
        End Try
    End Function

#End Region

#Region " Get Server DateTime "

    ''' <summary>
    ''' Fetches the server's clock and sets ServerStatusCheckTimeout when it differs from the local
    ''' clock by more than twice CheckServerIntervalMinutes. It returns True when the clocks are
    ''' within that range.
    ''' </summary>
    Friend Function GetServerDateTime() As Boolean
        Try
            ' The reply is converted to Date on assignment, so a non-date reply, including the "0"
            ' failure result, throws here before LastCheckTime is updated, and the method returns
            ' False.
            Dim _ServerDateTime As Date = SendMessage1("GETDATETIME")

            LastCheckTime = Now
            If IsDate(_ServerDateTime) Then
                ServerDateTime = _ServerDateTime
                ' Example: with an interval of 5 minutes the limit is 10. A server clock 12
                ' minutes ahead or behind gives an absolute difference of 12, which sets the flag
                ' and returns False, while 8 minutes clears the flag.
                Dim timeDiff As TimeSpan = ServerDateTime.Subtract(Now)
                If Math.Abs(timeDiff.TotalMinutes) > (SettingsDalreLiaLM.Default.CheckServerIntervalMinutes * 2) Then
                    ServerStatusCheckTimeout = True
                    Return False
                End If
                ServerStatusCheckTimeout = False
            Else
                If ServerDateTime = Nothing Then
                    ServerDateTime = Now
                Else
                    Dim timeDiff2 As TimeSpan = ServerDateTime.Subtract(Now)
                    If Math.Abs(timeDiff2.TotalMinutes) > (SettingsDalreLiaLM.Default.CheckServerIntervalMinutes * 2) Then
                        ServerStatusCheckTimeout = True
                        Return False
                    End If
                End If
            End If

            Return True

        Catch ex As Exception
            ' Conversion and connection failures end here without changing
            ' ServerStatusCheckTimeout.
            Return False
        End Try
    End Function

#End Region

End Module
