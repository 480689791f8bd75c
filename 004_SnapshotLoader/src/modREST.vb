Imports System.IO
Imports System.Net
Imports System.Text

''' <summary>
''' Reads and changes rows in a database behind a remote web service over HTTP or HTTPS. SQL text is
''' built here and posted in a form field named sSelect to PHP endpoints. Replies come back either
''' as a delimited text table or as JSON, and both are turned into a DataTable. The module-level
''' settings (host, HTTPS on or off, certificate callback on or off, TLS protocol) are shared by the
''' request methods; LoadWebServiceSettings fills them from the INI file and EstablishProperProtocol
''' can overwrite them by probing the check endpoint. Because each request copies these settings
''' into the process-wide ServicePointManager, the method that ran last decides the TLS settings for
''' later connections. Failures are logged through WriteToErrorLog and returned as an empty or False
''' result instead of being thrown.
''' </summary>
Module modREST
    Private msModuleName As String = "modREST"


    Public gbWebService As Boolean = True
    ''' <summary>
    ''' Decides between "https" and "http" when RESTRead, RESTInsert, RESTUpdate,
    ''' RESTUpdateFromQuery and RESTCheck build their URLs. Those methods push the protocol and
    ''' certificate settings into ServicePointManager only when this is True.
    ''' </summary>
    Public gbWebServiceSecure As Boolean = True
    ''' <summary>
    ''' Holds the host name only; the URL builders add the scheme and the /sugarcrm/rest/ path, and
    ''' LoadWebServiceSettings replaces this value from the INI file.
    ''' </summary>
    Public gsWebService As String = "sugarcrm.example"
    ''' <summary>
    ''' When True, requests install ValidateRemoteCertificate as the process-wide certificate
    ''' callback; when False they set the callback to Nothing, so the framework's default check
    ''' applies.
    ''' </summary>
    Public gbCertificateAcceptAny As Boolean = False
    ''' <summary>
    ''' When True, EstablishProperProtocol leaves the three settings below as they are, and
    ''' LoadWebServiceSettings reads them from the INI file instead.
    ''' </summary>
    Public gbWebServiceOverWriteSecurity As Boolean = False
    ''' <summary>
    ''' Assigned to ServicePointManager.SecurityProtocol before each secure request; RESTCheck also
    ''' reads a SystemDefault argument as "use this value".
    ''' </summary>
    Public goSecurityProtocolType As SecurityProtocolType = SecurityProtocolType.Tls12

    Public gsWebServicePath As String = "https://sugarcrm.example/backups/rest/"

    Public Enum Method_enum As Integer
        GET_en 'GET requests can be cached by default 
        POST_en     'POST requests, responses are not cached by default
        PUT_e       'PUT requests, responses are not cached by default
        PATCH_e     'Applies modifications to a resource
        DELETE_e    'DELETE requests, responses are not cached by default
        HEAD_e      'HEAD requests can be cached by default - we are only interested in the headers
        OPTION_e    'OPTIONS requests are not cached
    End Enum

    Public Enum RestModule_enum As Integer
        Version
    End Enum

    Private mbChecked As Boolean = False
    Private mbProtocolSet As Boolean = False

    ''' <summary>
    ''' Retry budget for RESTCheck: each failed attempt uses one, any success sets it back to 5, and
    ''' no further retry is made once it is zero or below.
    ''' </summary>
    Private iCheck As Integer = 5

    ''' <summary>
    ''' A comma followed by an even number of unescaped quotes, so one that lies outside a quoted
    ''' JSON string.
    ''' </summary>
    Private Const msJSONComma As String = ",(?=(?:(?:[^""\\]|\\.)*""(?:[^""\\]|\\.)*"")*(?:[^""\\]|\\.)*$)"

    ''' <summary>
    ''' Makes a single probe of check.php with the protocol, scheme and certificate choice it is
    ''' given; EstablishProperProtocol uses it. Unlike RESTCheck, it reads none of the module
    ''' settings and never retries. It returns True only when the body is exactly "2"; any other
    ''' body or any exception (refused connection, TLS failure, rejected certificate) gives False.
    ''' </summary>
    Public Function RESTCheck2(ByVal oSecurityProtocolType As SecurityProtocolType, ByVal UseSecure As Boolean, ByVal AcceptAnyCert As Boolean) As Boolean

        Dim bReturn As Boolean = False

        Try

            Dim sURL As String = "http" & IIf(UseSecure, "s", "") & "://" & gsWebService & "/sugarcrm/rest/check.php"


            Using oOldWebClient As New System.Net.WebClient

                If UseSecure Then
                    ' This setting is process-wide, so it stays in force after the probe for every
                    ' later connection, whether or not the probe succeeds. When UseSecure is False
                    ' nothing here is touched and the previous request's settings remain.
                    System.Net.ServicePointManager.SecurityProtocol = oSecurityProtocolType

                    '''the "accept any" callback still takes only a certificate that passes the standard check'''
                    If AcceptAnyCert Then
                        System.Net.ServicePointManager.Expect100Continue = True
                        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    Else
                        System.Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
                    End If

                End If

                ' DownloadString throws on an HTTP error status or a TLS failure; control then
                ' lands in the catch below with bReturn still False.
                Dim response = oOldWebClient.DownloadString(sURL)

                If response = "2" Then
                    bReturn = True

                End If


            End Using

        Catch ex As System.Exception
            WriteToErrorLog("modREST", "RESTCheck", ex.Message, 0)
        End Try

        Return bReturn

    End Function

    ''' <summary>
    ''' Tries four combinations in a fixed order: TLS 1.2 with the default certificate check, TLS
    ''' 1.2 with the callback, then the system default protocol with each. The first probe that
    ''' answers "2" writes its combination into the three module settings, and the rest are skipped.
    ''' If none succeed the settings keep their earlier values, but ServicePointManager stays as the
    ''' last probe set it. Call this after LoadWebServiceSettings, since the override flag read
    ''' there decides whether any probing happens.
    ''' </summary>
    Public Function EstablishProperProtocol()

        Try

            ' Every attempt below goes over HTTPS with TLS 1.2 or the system's own default, and the
            ' certificate is checked in each (see ValidateRemoteCertificate).
            If gbWebServiceOverWriteSecurity Then
                'do not rechecck security protocols if the user has decided to overwrite the setting

            ElseIf RESTCheck2(SecurityProtocolType.Tls12, UseSecure:=True, AcceptAnyCert:=False) Then
                gbWebServiceSecure = True
                gbCertificateAcceptAny = False
                goSecurityProtocolType = SecurityProtocolType.Tls12
            ElseIf RESTCheck2(SecurityProtocolType.Tls12, UseSecure:=True, AcceptAnyCert:=True) Then
                gbWebServiceSecure = True
                gbCertificateAcceptAny = True
                goSecurityProtocolType = SecurityProtocolType.Tls12
            ElseIf RESTCheck2(SecurityProtocolType.SystemDefault, UseSecure:=True, AcceptAnyCert:=False) Then
                gbWebServiceSecure = True
                gbCertificateAcceptAny = False
                goSecurityProtocolType = SecurityProtocolType.SystemDefault
            ElseIf RESTCheck2(SecurityProtocolType.SystemDefault, UseSecure:=True, AcceptAnyCert:=True) Then
                gbWebServiceSecure = True
                gbCertificateAcceptAny = True
                goSecurityProtocolType = SecurityProtocolType.SystemDefault

            End If


        Catch ex As System.Exception
            WriteToErrorLog(msModuleName, "EstablishProperProtocol", ex.Message, Erl)

        End Try

        ' Returns True even when every probe failed or an exception was logged, so the result says
        ' nothing about reachability; RESTCheck answers that.
        Return True

    End Function


    ''' <summary>
    ''' Flattens the rows into one string, joining cells with "^%^%" and rows with "^^%^", with no
    ''' header row. For two rows {a,b} and {c,d}, the loop builds "a^%^%b^^%^c^%^%d^^%^", and the
    ''' final trim gives "a^%^%b^^%^c^%^%d".
    ''' </summary>
    Public Function DataTableToText(ByRef dt As DataTable) As String

        Dim sReturn As String = ""

        Try

            ' An empty table returns an empty string. A table with rows but no columns makes the
            ' first trim get a negative length and throw, and the catch turns that into an empty
            ' string.
            If dt.Rows.Count > 0 Then

                Dim sText As String = ""

                For r = 0 To dt.Rows.Count - 1
                    'row iteration
                    sText = sText
                    For c = 0 To dt.Columns.Count - 1
                        'column iteration
                        sText = sText & dt.Rows(r)(c).ToString & "^%^%"
                    Next
                    ' Removes the cell delimiter left after the last cell; it is four characters
                    ' long, as is the row delimiter trimmed after the loop.
                    sText = sText.Substring(0, Len(sText) - 4)
                    sText = sText & "^^%^"
                Next
                sText = sText.Substring(0, Len(sText) - 4)

                sReturn = sText

            End If

        Catch ex As Exception
            WriteToErrorLog("modREST", "DataTableToText", ex.Message, 0)
        End Try


        Return sReturn

    End Function

    ''' <summary>
    ''' Reads the layout that DataTableToText writes, except that the first row segment is taken as
    ''' column names, so the text must begin with a heading row. Columns are added by name only and
    ''' so hold strings.
    ''' </summary>
    Private Function TextToDataTable(ByVal sText As String) As DataTable

        Dim oReturn As New DataTable

        Try

            ' Split always returns at least one element, so the Length check below never skips the
            ' loop, and even an empty input reaches the heading branch once.
            Dim asRows() As String = sText.Split(New String() {"^^%^"}, StringSplitOptions.None)

            If asRows.Length > 0 Then
                For r = 0 To asRows.Length - 1

                    Dim asColumns() As String = asRows(r).Split(New String() {"^%^%"}, StringSplitOptions.None)

                    If r = 0 Then
                        'column headings row
                        For c = 0 To asColumns.Length - 1
                            oReturn.Columns.Add(asColumns(c))
                        Next
                    Else
                        'data row
                        Dim oNewRow As DataRow = oReturn.NewRow
                        ' Passes the split strings as the row's values in column order. A segment
                        ' with more fields than there are headings throws, and the catch then
                        ' returns the table holding only the rows added before it.
                        oReturn.Rows.Add(asColumns)

                    End If

                Next
            End If

        Catch ex As System.Exception
            WriteToErrorLog("modREST", "TextToDataTable", ex.Message, Erl)
        End Try

        Return oReturn

    End Function


    ''' <summary>
    ''' The callback of the "accept any certificate" setting; it takes a certificate only where the
    ''' standard check finds no error.
    ''' </summary>
    Public Function ValidateRemoteCertificate(ByVal sender As Object,
                                              ByVal certificate As Object,
                                              ByVal chain As Object,
                                              ByVal sslPolicyErrors As Object,
                                              Optional ByVal Object1 As Object = Nothing,
                                              Optional ByVal Object2 As Object = Nothing,
                                              Optional ByVal Object3 As Object = Nothing,
                                              Optional ByVal Object4 As Object = Nothing,
                                              Optional ByVal Object5 As Object = Nothing,
                                              Optional ByVal Object6 As Object = Nothing) As Boolean
        ' Only the fourth argument is read; the other parameters, including the six optional ones,
        ' play no part. Any policy error, such as a name mismatch or a broken chain, makes this
        ' False and the connection fails.
        Return sslPolicyErrors = Net.Security.SslPolicyErrors.None
    End Function

    ''' <summary>
    ''' Sends sSQL unchanged as the sSelect form field to bigget.php and expects the reply in the
    ''' heading-plus-rows text layout that TextToDataTable reads. A network or parsing failure is
    ''' only logged, and the caller gets an empty or partly filled DataTable.
    ''' </summary>
    Public Function RESTRead(ByVal sSQL As String) As DataTable

        Dim sReturn As String = ""
        Dim oDTReturn As New DataTable

        Try
            Dim sURL As String = "http" & IIf(gbWebServiceSecure, "s", "") & "://" & gsWebService & "/sugarcrm/rest/bigget.php"

            Using WebClient As New System.Net.WebClient

                If gbWebServiceSecure Then
                    ' Settings are pushed just before the request because ServicePointManager is
                    ' shared across the process, and another method may have changed it since the
                    ' last call here.
                    System.Net.ServicePointManager.SecurityProtocol = goSecurityProtocolType

                    '''the "accept any" callback still takes only a certificate that passes the standard check'''
                    If gbCertificateAcceptAny Then
                        System.Net.ServicePointManager.Expect100Continue = True
                        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    Else
                        System.Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
                    End If


                End If
                Dim SendValues As New System.Collections.Specialized.NameValueCollection()
                SendValues.Add("sSelect", sSQL)
                Dim result = WebClient.UploadValues(sURL, "POST", SendValues)

                ' Decodes the response bytes as UTF-8 whatever charset the server states; the same
                ' holds for the other form-posting methods.
                sReturn = New Text.UTF8Encoding().GetString(result)

                oDTReturn = TextToDataTable(sReturn)
            End Using

        Catch ex As Exception
            WriteToErrorLog("modREST", "RESTRead", ex.Message, 0)
        End Try


        Return oDTReturn

    End Function


    ''' <summary>
    ''' Builds one INSERT statement from the collection and posts it to insert.php, returning the
    ''' server's reply body as text. Keys become the column list as given, and values become quoted
    ''' literals. For keys name and note with values O'Brien and a\b, the statement reads INSERT
    ''' INTO t (name, note) VALUES ('O''Brien', 'a\\b').
    ''' </summary>
    Public Function RESTInsert(ByVal sTableName As String,
                           ByVal NamesAndValues As System.Collections.Specialized.NameValueCollection) As String

        Dim sReturn As String = ""
        Dim sKey As String = ""

        Try
            Dim sURL As String = "http" & IIf(gbWebServiceSecure, "s", "") & "://" & gsWebService & "/sugarcrm/rest/insert.php"

            Using WebClient As New System.Net.WebClient

                If gbWebServiceSecure Then
                    System.Net.ServicePointManager.SecurityProtocol = goSecurityProtocolType

                    '''the "accept any" callback still takes only a certificate that passes the standard check'''
                    If gbCertificateAcceptAny Then
                        System.Net.ServicePointManager.Expect100Continue = True
                        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    Else
                        System.Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
                    End If


                End If

                Dim sFields As String = ""
                Dim sValues As String = ""

                ' For a key added more than once, NameValueCollection.Item returns its values
                ' joined by commas, so they land in a single literal. A key whose value is Nothing
                ' makes ToString throw, and the insert is abandoned.
                For Each Key In NamesAndValues.Keys
                    sKey = Key
                    sFields = sFields & Key & ", "

                    ' Single quotes are doubled first and backslashes second; the order does not
                    ' matter, since neither replacement produces the other's character.
                    sValues = sValues & "'" & NamesAndValues.Item(Key).ToString.Replace("'", "''").Replace("\", "\\") & "', "

                Next

                ' Drops the trailing ", " from both lists. With an empty collection these
                ' Substring calls get a negative length and throw, and the method returns an empty
                ' string without sending anything.
                sFields = sFields.Substring(0, Len(sFields) - 2)
                sValues = sValues.Substring(0, Len(sValues) - 2)

                Dim sSQL As String = ""
                ' Table and column names go into the text exactly as given, so callers must pass
                ' names that are already valid SQL identifiers.
                sSQL = sSQL & " INSERT INTO " & sTableName & " "
                sSQL = sSQL & " (" & sFields & ")  "
                sSQL = sSQL & " VALUES (" & sValues & ") "

                Dim SendValues As New System.Collections.Specialized.NameValueCollection()
                SendValues.Add("sSelect", sSQL)

                Dim result = WebClient.UploadValues(sURL, "POST", SendValues)

                sReturn = New Text.UTF8Encoding().GetString(result)

            End Using

        Catch ex As Exception
            WriteToErrorLog("modREST", "RESTPost", ex.Message, 0)
        End Try


        Return sReturn


    End Function

    ''' <summary>
    ''' Builds "UPDATE table SET k1 = 'v1', k2 = 'v2' WHERE idfield = 'id'" with the same value
    ''' escaping as RESTInsert, posts it to update.php and returns the reply body. An empty
    ''' collection throws at the trim and gives an empty string.
    ''' </summary>
    Public Function RESTUpdate(ByVal sTableName As String,
                        ByVal ID As Long,
                        ByVal NamesAndValues As System.Collections.Specialized.NameValueCollection,
                        Optional ByVal IdFieldName As String = "ID") As String

        Dim sReturn As String = ""
        Dim iCount As Integer = 0


        Try
            Dim sURL As String = "http" & IIf(gbWebServiceSecure, "s", "") & "://" & gsWebService & "/sugarcrm/rest/update.php"

            Using WebClient As New System.Net.WebClient

                If gbWebServiceSecure Then
                    System.Net.ServicePointManager.SecurityProtocol = goSecurityProtocolType

                    '''the "accept any" callback still takes only a certificate that passes the standard check'''
                    If gbCertificateAcceptAny Then
                        System.Net.ServicePointManager.Expect100Continue = True
                        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    Else
                        System.Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
                    End If


                End If
                Dim sKeyValuePairs As String = ""

                For Each Key In NamesAndValues.Keys
                    iCount = iCount + 1

                    sKeyValuePairs = sKeyValuePairs & Key & " = " & "'" & NamesAndValues.Item(Key).ToString.Replace("'", "''").Replace("\", "\\") & "', "

                Next

                sKeyValuePairs = sKeyValuePairs.Substring(0, Len(sKeyValuePairs) - 2)

                Dim sSQL As String = ""
                sSQL = sSQL & " UPDATE " & sTableName & " SET "
                sSQL = sSQL & " " & sKeyValuePairs & " "
                ' The Long ID is written as a quoted literal, so ID 42 with the default field name
                ' gives WHERE ID = '42'; IdFieldName goes in unquoted, like the table and key
                ' names.
                sSQL = sSQL & " WHERE " & IdFieldName & " = '" & ID & "'"

                Dim SendValues As New System.Collections.Specialized.NameValueCollection()
                SendValues.Add("sSelect", sSQL)
                Dim result = WebClient.UploadValues(sURL, "POST", SendValues)

                sReturn = New Text.UTF8Encoding().GetString(result)

            End Using

        Catch ex As Exception
            WriteToErrorLog("modREST", "RESTPost", ex.Message, 0)
        End Try


        Return sReturn

    End Function

    Public Function RESTUpdateFromQuery(ByVal sQuery As String) As String

        Dim sReturn As String = ""

        Try

            Dim sURL As String = "http" & IIf(gbWebServiceSecure, "s", "") & "://" & gsWebService & "/sugarcrm/rest/update.php"

            Using WebClient As New System.Net.WebClient

                If gbWebServiceSecure Then
                    System.Net.ServicePointManager.SecurityProtocol = goSecurityProtocolType

                    '''the "accept any" callback still takes only a certificate that passes the standard check'''
                    If gbCertificateAcceptAny Then
                        System.Net.ServicePointManager.Expect100Continue = True
                        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    Else
                        System.Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
                    End If
                End If


                Dim SendValues As New System.Collections.Specialized.NameValueCollection()
                ' Only backslashes are doubled, so quotes inside sQuery must already be escaped by
                ' the caller; a query whose backslashes were already doubled gets them doubled
                ' again.
                SendValues.Add("sSelect", sQuery.Replace("\", "\\"))
                Dim result = WebClient.UploadValues(sURL, "POST", SendValues)

                sReturn = New Text.UTF8Encoding().GetString(result)

            End Using

        Catch ex As Exception
            WriteToErrorLog("modREST", "RESTUpdateFromQuery", ex.Message, 0)
        End Try


        Return sReturn

    End Function


    ''' <summary>
    ''' Tests whether check.php is reachable, using the module settings for any argument left at its
    ''' default, and retries on failure. SystemDefault for the protocol and -2 for the two flags
    ''' mean "use the module setting", so an explicit SystemDefault cannot be requested here;
    ''' RESTCheck2 allows it.
    ''' </summary>
    Public Function RESTCheck(Optional ByVal oSecurityProtocolType As SecurityProtocolType = SecurityProtocolType.SystemDefault,
                              Optional ByVal UseSecure As Integer = -2,
                              Optional ByVal AcceptAnyCert As Integer = -2) As Boolean

        Dim bReturn As Boolean = False

        Try

10:         If oSecurityProtocolType = SecurityProtocolType.SystemDefault Then
                oSecurityProtocolType = goSecurityProtocolType
            End If
20:         If UseSecure = -2 Then
                ' Assigning a Boolean to this Integer gives -1 for True and 0 for False; IIf and
                ' If below treat any non-zero value as True.
                UseSecure = gbWebServiceSecure
            End If
            If AcceptAnyCert = -2 Then
                AcceptAnyCert = gbCertificateAcceptAny
            End If

            Dim sURL As String = "http" & IIf(UseSecure, "s", "") & "://" & gsWebService & "/sugarcrm/rest/check.php"

            Using oOldWebClient As New System.Net.WebClient

                If UseSecure Then
                    System.Net.ServicePointManager.SecurityProtocol = oSecurityProtocolType

                    '''the "accept any" callback still takes only a certificate that passes the standard check'''
                    If AcceptAnyCert Then
                        System.Net.ServicePointManager.Expect100Continue = True
                        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
                    Else
                        System.Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
                    End If

                End If

                Dim response = oOldWebClient.DownloadString(sURL)

                ' Any success refills the retry budget for later calls.
                If response = "2" Then
                    iCheck = 5
                    bReturn = True
                Else
                    ' Each retry calls RESTCheck with no arguments, so it uses the module settings
                    ' even if this call was given others. Starting from a full budget of 5, a
                    ' server that keeps answering something other than "2" is asked five times in
                    ' all before False comes back.
                    iCheck = iCheck - 1
                    If iCheck <= 0 Then
                    Else
                        bReturn = RESTCheck()
                    End If

                End If


            End Using


        Catch ex As System.Exception
            ' Exceptions draw on the same budget. The log entry is written only after the retry
            ' returns and only while the budget is above zero, so the final failing attempt is not
            ' logged.
            iCheck = iCheck - 1
            If iCheck <= 0 Then
            Else
                bReturn = RESTCheck()
                WriteToErrorLog("modREST", "RESTCheck", ex.Message & vbNewLine & "iCheck=" & iCheck, 0)
            End If

        End Try

        Return bReturn

    End Function
    ''' <summary>
    ''' Returns the HTTP verb text that WebRequest.Method needs; a value outside the enum gives an
    ''' empty string.
    ''' </summary>
    Public Function MethodName(ByVal MyMethod As Method_enum) As String


        Dim sReturn As String = ""
        Try


            Select Case MyMethod
                Case Method_enum.DELETE_e
                    sReturn = "DELETE"
                Case Method_enum.GET_en
                    sReturn = "GET"
                Case Method_enum.HEAD_e
                    sReturn = "HEAD"
                Case Method_enum.OPTION_e
                    sReturn = "OPTIONS"
                Case Method_enum.PATCH_e
                    sReturn = "PATCH"
                Case Method_enum.POST_en
                    sReturn = "POST"
                Case Method_enum.PUT_e
                    sReturn = "PUT"
            End Select

        Catch ex As Exception
            WriteToErrorLog("modREST", "MethodName", ex.Message, 0)
        End Try

        Return sReturn

    End Function

    ''' <summary>
    ''' Sends one request with a JSON content type to the URI and returns the response body as text.
    ''' The URI's own scheme decides HTTP or HTTPS, and the protocol and certificate settings are
    ''' always applied, unlike in the SQL methods. An HTTP error status makes GetResponse throw, so
    ''' the caller gets an empty string and the status is only logged.
    ''' </summary>
    Public Function RESTRequest(ByVal uri As Uri, ByVal jsonDataBytes() As Byte, ByVal MyMethod As Method_enum) As String

        Dim sReturn As String = ""

        Try
            Dim contentType As String = "application/json"

            System.Net.ServicePointManager.Expect100Continue = True
            System.Net.ServicePointManager.SecurityProtocol = goSecurityProtocolType
            If gbCertificateAcceptAny Then
                System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
            Else
                System.Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
            End If

            Dim req = WebRequest.Create(uri)
            req.ContentType = contentType
            req.Method = MethodName(MyMethod)
            ' GET and HEAD carry no body.
            If MyMethod <> Method_enum.GET_en AndAlso MyMethod <> Method_enum.HEAD_e Then
                ' For every verb except GET and HEAD, the byte array must not be Nothing; for GET
                ' and HEAD it is ignored and may be Nothing.
                req.ContentLength = jsonDataBytes.Length

                Dim stream = req.GetRequestStream()
                stream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
                stream.Close()
            End If

            ' Reads the whole body as text; StreamReader assumes UTF-8 unless a byte order mark
            ' says otherwise.
            Dim s As Stream = req.GetResponse.GetResponseStream()
            Dim reader As New StreamReader(s)
            Dim jsonResponse As String = reader.ReadToEnd
            reader.Close()
            s.Close()

            sReturn = jsonResponse


        Catch ex As Exception
            WriteToErrorLog("modREST", "SendRequest", ex.Message, 0)
        End Try

        Return sReturn

    End Function

    ''' <summary>
    ''' Downloads sURL with a GET and parses the body as a flat JSON array of objects. Any download
    ''' or parse failure returns an empty DataTable.
    ''' </summary>
    Public Function RESTGetToDataTable(ByVal sURL As String) As DataTable

        Dim dt As New DataTable

        Try

            System.Net.ServicePointManager.Expect100Continue = True
            System.Net.ServicePointManager.SecurityProtocol = goSecurityProtocolType
            If gbCertificateAcceptAny Then
                System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateRemoteCertificate
            Else
                System.Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
            End If

            Using oOldWebClient As New System.Net.WebClient


                Dim response = oOldWebClient.DownloadString(sURL)

                ' If ConvertJSONToDataTable throws, dt keeps the empty table created above.
                dt = ConvertJSONToDataTable(response)

            End Using

        Catch ex As Exception
            WriteToErrorLog("modREST", "RESTGetToDataTable", ex.Message, 0)
        End Try

        Return dt

    End Function

    ''' <summary>
    ''' Parses a flat array of objects whose values are plain strings or numbers. It removes every
    ''' square bracket, splits on "}" so each piece holds one object, splits each piece on commas
    ''' outside quotes, and splits each field at its first colon. Every column is a string column,
    ''' and every value arrives as text with its quotes removed.
    ''' </summary>
    Private Function ConvertJSONToDataTable(ByVal jsonString As String) As DataTable
        Dim dt As New DataTable()

        ' Remove square brackets from JSON string array and split by objects
        Dim JSONStringArray As String() = jsonString.Replace("[", "").Replace("]", "").Split(Chr(125))

        Dim sTempColumns As New List(Of String)

        ' Extract column names; a comma inside a quoted value does not split it
        For Each sJSONObject In JSONStringArray
            ' Each piece after the first begins with the comma between objects, as in ,{"id":"8",
            ' so the split yields an empty first element, which the Where filter drops.
            Dim Cols() As String = RegularExpressions.Regex.Split(sJSONObject.Replace("{", "").Replace("}", ""), msJSONComma).Where(Function(s) s <> "").ToArray
            For Each column In Cols
                Try
                    Dim iPosition As Integer = column.IndexOf(":")
                    ' Subtracting one drops the key's closing quote. For "id":"7" the colon is at
                    ' index 4, so the name part is "id without its end quote and the value part is
                    ' "7". A field with no colon gives index -1 and this Substring throws; the
                    ' rethrown error ends the whole conversion.
                    Dim ColumnName As String = (column.Substring(0, iPosition - 1))
                    Dim ColumnValue As String = (column.Substring(iPosition + 1))
                    If sTempColumns.Contains(ColumnName) Then
                    Else
                        sTempColumns.Add(ColumnName.Replace("\" & Chr(34), Chr(34)).Replace(Chr(34), ""))
                    End If
                Catch ex As Exception
                    Throw New Exception(String.Format("Error Parsing Column Name : {0}", column))
                End Try
            Next
            ' Column names are taken from the first object only; the second loop adds any that
            ' later objects bring.
            Exit For
        Next
        ' Add clean columns
        For Each col In sTempColumns
            dt.Columns.Add(col)
        Next


        ' Parse each JSON object and populate DataRow
        For Each sJSONObject In JSONStringArray
            Dim vals() As String = RegularExpressions.Regex.Split(sJSONObject.Replace("{", "").Replace("}", ""), msJSONComma).Where(Function(s) s <> "").ToArray
            Dim dr As DataRow = dt.NewRow()
            For Each val As String In vals
                Try
                    Dim iPosition As Integer = val.IndexOf(":")
                    ' Escaped quotes are unescaped and then all quotes are stripped, so "7"
                    ' becomes 7 and a value that contained a quote loses it; an escaped slash \/
                    ' becomes /.
                    Dim ColumnName As String = val.Substring(0, iPosition - 1).Replace("\" & Chr(34), Chr(34)).Replace(Chr(34), "")
                    Dim ColumnValue As String = val.Substring(iPosition + 1).Replace("\" & Chr(34), Chr(34)).Replace(Chr(34), "").Replace("\" & Chr(47), Chr(47))
                    ' A name that the first object did not hold gets its column here.
                    If Not dt.Columns.Contains(ColumnName) Then dt.Columns.Add(ColumnName)
                    dr(ColumnName) = ColumnValue
                Catch ex As Exception
                    ' A field that cannot be parsed is logged and skipped; the row is still added,
                    ' with that column left empty.
                    WriteToErrorLog(msModuleName, "ConvertJSONToDataTable", ex.Message & ", " & val, Erl)
                End Try
            Next
            ' When the text ends right after the last "}", the final piece is empty, yields no
            ' fields and so adds no row.
            If vals.Length > 0 Then dt.Rows.Add(dr)
        Next

        Return dt
    End Function

    ''' <summary>
    ''' Reads the host and the override flag from the Settings section of the INI file. Only when
    ''' the flag is True are the secure, accept-any and protocol settings read too; otherwise they
    ''' keep their values for EstablishProperProtocol to set. The strings read are converted
    ''' implicitly to Boolean and to the enum, so an unconvertible value throws and the method
    ''' returns False with the remaining settings unread.
    ''' </summary>
    Public Function LoadWebServiceSettings() As Boolean

        Dim bReturn As Boolean = False

        Try

            gsWebService = modINI.ReadIni(msIniFileName, "Settings", "gsWebService", "sugarcrm.example")

            ' A missing key defaults to True, so an INI file without this key skips probing and
            ' uses the stored or built-in settings.
            gbWebServiceOverWriteSecurity = modINI.ReadIni(modINI.msIniFileName, "Settings", "gbWebServiceOverWriteSecurity", CStr(True))

            If gbWebServiceOverWriteSecurity Then
                gbWebServiceSecure = modINI.ReadIni(modINI.msIniFileName, "Settings", "gbWebServiceSecure", CStr(True))
                gbCertificateAcceptAny = modINI.ReadIni(modINI.msIniFileName, "Settings", "gbCertificateAcceptAny", CStr(False))
                ' SaveWebServiceSettings stores the protocol as its numeric value, which is what
                ' this conversion reads back.
                goSecurityProtocolType = modINI.ReadIni(modINI.msIniFileName, "Settings", "goSecurityProtocolType", CStr(SecurityProtocolType.Tls12))
            End If

            bReturn = True

        Catch ex As System.Exception
            WriteToErrorLog(msModuleName, "LoadWebServiceSettings", ex.Message, Erl)

        End Try

        Return bReturn

    End Function

    ''' <summary>
    ''' Writes all five settings, whatever the override flag is, under the keys
    ''' LoadWebServiceSettings reads; a later load with the flag set then restores the values in
    ''' effect now.
    ''' </summary>
    Public Function SaveWebServiceSettings() As Boolean

        Dim bReturn As Boolean = False

        Try

            modINI.WriteIni(modINI.msIniFileName, "Settings", "gbWebServiceOverWriteSecurity", CStr(gbWebServiceOverWriteSecurity))

            modINI.WriteIni(modINI.msIniFileName, "Settings", "gsWebService", CStr(gsWebService))
            modINI.WriteIni(modINI.msIniFileName, "Settings", "gbWebServiceSecure", CStr(gbWebServiceSecure))
            modINI.WriteIni(modINI.msIniFileName, "Settings", "gbCertificateAcceptAny", CStr(gbCertificateAcceptAny))
            modINI.WriteIni(modINI.msIniFileName, "Settings", "goSecurityProtocolType", CStr(goSecurityProtocolType))

            bReturn = True

        Catch ex As System.Exception
            WriteToErrorLog(msModuleName, "LoadWebServiceSettings", ex.Message, Erl)

        End Try

        Return bReturn

    End Function


End Module
