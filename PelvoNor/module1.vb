Imports System.Drawing.Imaging
Imports System.Net.TcpClient
Imports System.IO
Imports System.IO.FileStream
Imports System.IO.Compression
Imports System.Net
Imports System.IO.TextWriter
Imports System.IO.TextReader
Module Module1
    ''' <summary>
    ''' Waits the given number of milliseconds without blocking the UI, pumping the message queue
    ''' with DoEvents on each pass; Doubles keep the sum from overflowing, e.g. start 1000 plus 500
    ''' gives a target of 1500.
    ''' </summary>
    Friend Sub hbwait(ByVal ms_to_wait As Long)
        Dim curr_time, future_time As Double
        curr_time = Environment.TickCount
        future_time = ms_to_wait + curr_time
        ' TickCount wraps to negative after 24.8 days: the ticks are counted on from curr_time past the wrap.
        Do While curr_time + (Environment.TickCount - curr_time + 2 ^ 32) Mod 2 ^ 32 < future_time
            Application.DoEvents()
        Loop
    End Sub
    ''' <summary>
    ''' Builds the path on the same drive as the executable: "D:\Apps\x.exe" splits to "D", giving
    ''' "D:\Program Files\SelvaZo Live 2\" plus fileName.
    ''' </summary>
    Public Function GetSettingsPath(ByVal fileName As String)
        Dim pathParts() As String = Split(Application.ExecutablePath, ":\")
        Return pathParts(0) + ":\Program Files\SelvaZo Live 2\" + fileName
    End Function
    ''' <summary>
    ''' Stores the "GarmezoOther" marker and the custom browser path, which GarmezoGOTOURL later
    ''' reads back to launch that program.
    ''' </summary>
    Public Function GarmezoOTHER(ByVal rednadatafiles As String)
        On Error GoTo NO
        GarmezoWriteThis("GarmezoOther", GetSettingsPath("navigateur.dat"))
        GarmezoWriteThis(rednadatafiles, GetSettingsPath("navigateurperso.dat"))
        Return "ok"
NO:     Return "no"
    End Function
    ''' <summary>
    ''' Returns the response body of a GET request; on any failure the trimmed exception message
    ''' comes back in place of the body.
    ''' </summary>
    Public Function GarmezoGetCS(ByVal rednaurl As String) As String
        Try
            Dim myRequest As HttpWebRequest = WebRequest.Create(rednaurl)
            Using myResponse As HttpWebResponse = myRequest.GetResponse
                Dim sr As IO.StreamReader = New IO.StreamReader(myResponse.GetResponseStream)
                Return sr.ReadToEnd()
            End Using
        Catch ex As Exception
            Return ex.Message.Trim
        End Try
    End Function
    ''' <summary>
    ''' Sends rednadata as a UTF-8, form-urlencoded POST body and returns the response text, or
    ''' "Denied" if any step throws.
    ''' </summary>
    Public Function GARMEZO_POST(ByVal rednaurl As String, ByVal rednadata As String) As String
        Try
            Dim myRequest As HttpWebRequest = WebRequest.Create(rednaurl)
            Dim rednabytes() As Byte = System.Text.Encoding.UTF8.GetBytes(rednadata)
            myRequest.Method = "POST"
            myRequest.ContentType = "application/x-www-form-urlencoded"
            ' The request stream is closed before GetResponse is called, so the full body has been
            ' written when the response is requested.
            Using rednastream As Stream = myRequest.GetRequestStream
                rednastream.Write(rednabytes, 0, rednabytes.Length)
            End Using
            Using myResponse As HttpWebResponse = myRequest.GetResponse
                Dim sr As IO.StreamReader = New IO.StreamReader(myResponse.GetResponseStream)
                Return sr.ReadToEnd()
            End Using
        Catch ex As Exception
            Return "Denied"
        End Try
    End Function
    ''' <summary>
    ''' Chooses the program from the marker stored in navigateur.dat; returns True once a process is
    ''' started, and False for an unknown marker or any error.
    ''' </summary>
    Public Function GarmezoGOTOURL(ByVal rednaurl As String)
        On Error GoTo NONO
        Dim rednajbrowser As String = GarmezoReadThis(GetSettingsPath("navigateur.dat"))
        If rednajbrowser = "GarmezoInternetExplorerUser" Then
            System.Diagnostics.Process.Start("iexplore.exe", rednaurl)
            Return True
        ElseIf rednajbrowser = "GarmezoFireFoxUser" Then
            System.Diagnostics.Process.Start("firefox.exe", rednaurl)
            Return True
        ElseIf rednajbrowser = "GarmezoOperaUser" Then
            Dim pathParts() As String = Split(Application.ExecutablePath, ":\")
            ' Opera is looked up on the same drive as the executable, like the settings files.
            System.Diagnostics.Process.Start(pathParts(0) & ":\Program Files\Opera\Opera.exe", rednaurl)
            Return True
        ElseIf rednajbrowser = "GarmezoOther" Then
            System.Diagnostics.Process.Start(GarmezoReadThis(GetSettingsPath("navigateurperso.dat")), rednaurl)
            Return True
        End If
NONO:   Return False
    End Function
    Public Function Rednagetclicleft()
        On Error GoTo NONO
        Return GarmezoReadThis(GetSettingsPath("clicgauche.dat"))
NONO:   Return False
    End Function
    Public Function Rednagetconnected()
        Return GarmezoReadThis(GetSettingsPath("activemsg.dat"))
    End Function
    Public Function Rednagetconnect()
        Return GarmezoReadThis(GetSettingsPath("connect.dat"))
    End Function
    ''' <summary>
    ''' Replaces the file's contents; WriteLine adds a line terminator, which GarmezoReadThis drops
    ''' when it reads the file back.
    ''' </summary>
    Public Function GarmezoWriteThis(ByVal dataredna As String, ByVal rednaf As String)
        On Error GoTo REDNANONO
        If File.Exists(rednaf) Then
            Kill(rednaf)
        End If
        Using writer As StreamWriter = File.CreateText(rednaf)
            writer.WriteLine(dataredna)
            writer.Close()
        End Using
        Return "OK"
REDNANONO:
        Return "DENIED"
    End Function
    ''' <summary>
    ''' Joins every line of the file with no separator, so "a" and "b" on two lines read back as
    ''' "ab"; a missing or unreadable file yields "".
    ''' </summary>
    Public Function GarmezoReadThis(ByVal rednaf As String) As String
        On Error GoTo redNanoNo
        Dim TextLine As String = ""
        Dim reader As New System.IO.StreamReader(rednaf)
        ' Seeded with a non-Nothing value only so the loop is entered; it is overwritten before
        ' anything is appended, and the final Nothing appends as empty.
        Dim line As String = "0"
        While Not line Is Nothing
            line = reader.ReadLine()
            TextLine = TextLine + line
        End While
        reader.Close()
        Return TextLine
redNanoNo:
        Return ""
    End Function
End Module
