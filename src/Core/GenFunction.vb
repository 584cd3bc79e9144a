Imports System.Configuration
Imports System.IO
Imports System.Web.Hosting
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction
        ''' <summary>Runs the script in the browser after a full or a partial postback.
        ''' bStartup True: once the page's elements are in place; False: as a script block ahead of them.</summary>
        Public Sub RunScript(ByVal page As Page, ByVal sScript As String, ByVal bStartup As Boolean)
            Dim sKey As String = Guid.NewGuid().ToString()
            If bStartup Then
                ScriptManager.RegisterStartupScript(page, page.GetType(), sKey, sScript, True)
            Else
                ScriptManager.RegisterClientScriptBlock(page, page.GetType(), sKey, sScript, True)
            End If
        End Sub

        ''' <summary>Appends a line to ErrorLog.txt in the folder that the LogFolder setting names.</summary>
        Public Sub AddToLogFile(ByVal sMessage As String, ByVal ex As Exception, ByVal sUser As String, ByVal sModule As String)
            Dim sFolder As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFolder"))
            Directory.CreateDirectory(sFolder)
            File.AppendAllText(Path.Combine(sFolder, "ErrorLog.txt"), String.Join(" | ", Now.ToString("yyyy-MM-dd HH:mm:ss"), sMessage, ex.GetType().FullName & ": " & ex.Message, sUser, sModule) & Environment.NewLine)
        End Sub
    End Class
End Namespace
