Namespace Cylaza.Mediware.CAS
    ' The site's common helpers: its settings, the kiosk's verification code, scripts for the browser, dates and the log.
    Public Class GenFunction
        ' The site's setting of that name (web.config appSettings).
        Public Function GetConfiguration(ByVal key As String) As String
            Return ConfigurationManager.AppSettings(key)
        End Function

        ' The plain text of a code that another application made: AES-CBC with PKCS#7 padding, written as hex,
        ' under the key and IV (hex) of the settings DecriptKey and DecriptIV followed by the key type; empty for a code that is no such text.
        Public Function GetDecriptData(ByVal code As String, ByVal keyType As String) As String
            Using cipher As Aes = Aes.Create()
                cipher.Key = HexToBytes(GetConfiguration("DecriptKey" & keyType))
                cipher.IV = HexToBytes(GetConfiguration("DecriptIV" & keyType))
                Try
                    Dim data As Byte() = HexToBytes(code)
                    Return Encoding.UTF8.GetString(cipher.CreateDecryptor().TransformFinalBlock(data, 0, data.Length))
                Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is CryptographicException
                    Return ""
                End Try
            End Using
        End Function

        Private Shared Function HexToBytes(ByVal hex As String) As Byte()
            Return Enumerable.Range(0, hex.Length \ 2).Select(Function(i) Convert.ToByte(hex.Substring(i * 2, 2), 16)).ToArray()
        End Function

        ' The address of the client that made the request.
        Public Function GetClientIPAddress() As String
            Return HttpContext.Current.Request.UserHostAddress
        End Function

        ' Runs the script in the browser once the page has loaded. With partialPostBack it is also sent
        ' in answer to a partial postback of an UpdatePanel, where it runs once the panel is updated.
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal partialPostBack As Boolean)
            Dim onLoad As String = "(function (run) { if (document.readyState == 'complete') run(); else window.addEventListener('load', run); })(function () { " & script & " });"
            If partialPostBack Then
                ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString(), onLoad, True)
            Else
                page.ClientScript.RegisterStartupScript(page.GetType(), Guid.NewGuid().ToString(), onLoad, True)
            End If
        End Sub

        ' The date in that format, with the invariant culture's separators.
        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ' Appends the message and the exception to the site's log file, App_Data/ErrorLog.txt.
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userCode As String, ByVal moduleName As String)
            File.AppendAllText(HttpContext.Current.Server.MapPath("~/App_Data/ErrorLog.txt"),
                               String.Join(" | ", Now.ToString("yyyy-MM-dd HH:mm:ss"), userCode, moduleName, message) & vbCrLf & ex.ToString() & vbCrLf)
        End Sub
    End Class
End Namespace
