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
    ''' Busy-waits while pumping the message loop so the window keeps repainting; for example, 500
    ''' ms from tick 10000 loops until the tick reaches 10500.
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
    Public Function GetNow(ByVal Ander As String)
        ' The part before ":\" is the drive letter of the running executable, so settings files
        ' sit under Program Files on that same drive.
        Dim huru() As String = Split(Application.ExecutablePath, ":\")
        Dim huTU = huru(0) + ":\Program Files\SelvaZo Live 2\" + Ander
        Return huTU
    End Function
    Public Function GarmezoOTHER(ByVal rednadatafiles As String)
        On Error GoTo NO
        ' The marker goes first; the custom browser path is used only when this marker is read
        ' back.
        GarmezoWriteThis("GarmezoOther", GetNow("navigateur.dat"))
        GarmezoWriteThis(rednadatafiles, GetNow("navigateurperso.dat"))
        Return "ok"
NO:     Return "no"
    End Function
    Public Function GarmezoGetCS(ByVal rednaurl As String) As String
        Try
            Dim myRequest As HttpWebRequest = WebRequest.Create(rednaurl)
            Using myResponse As HttpWebResponse = myRequest.GetResponse
                Dim sr As IO.StreamReader = New IO.StreamReader(myResponse.GetResponseStream)
                Dim Response As String = sr.ReadToEnd()
                Return Response
            End Using
        Catch ex As Exception
            ' On failure the exception message is returned in place of the page text.
            Return ex.Message.Trim
        End Try
    End Function
    Public Function GARMEZO_POST(ByVal rednaurl As String, ByVal rednadata As String) As String
        Try
            Dim myRequest As HttpWebRequest = WebRequest.Create(rednaurl)
            Dim rednabytes() As Byte = System.Text.Encoding.UTF8.GetBytes(rednadata)
            myRequest.Method = "POST"
            myRequest.ContentType = "application/x-www-form-urlencoded"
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
    Public Function GarmezoGOTOURL(ByVal rednaurl As String)
        On Error GoTo NONO
        Dim rednajbrowser As String = GarmezoReadThis(GetNow("navigateur.dat"))
        If rednajbrowser = "GarmezoInternetExplorerUser" Then
            System.Diagnostics.Process.Start("iexplore.exe", rednaurl)
            Return True
        ElseIf rednajbrowser = "GarmezoFireFoxUser" Then
            System.Diagnostics.Process.Start("firefox.exe", rednaurl)
            Return True
        ElseIf rednajbrowser = "GarmezoOperaUser" Then
            Dim tyt As Object = Split(Application.ExecutablePath, ":\")
            System.Diagnostics.Process.Start(tyt(0) & ":\Program Files\Opera\Opera.exe", rednaurl)
            Return True
        ElseIf rednajbrowser = "GarmezoOther" Then
            Dim rednalastestpath As Object = GarmezoReadThis(GetNow("navigateurperso.dat"))
            System.Diagnostics.Process.Start(rednalastestpath, rednaurl)
            Return True
        End If
' Any error, or a browser value that matches none of the above, ends here and returns False.
NONO:   Return False
    End Function
    Public Function Rednagetclicleft()
        On Error GoTo NONO
        Dim rednaclicgauche As String = GarmezoReadThis(GetNow("clicgauche.dat"))
        Return rednaclicgauche
NONO:   Return False
    End Function
    Public Function Rednagetconnected()
        Dim rednaconnected As Object = GarmezoReadThis(GetNow("activemsg.dat"))
        Return rednaconnected
    End Function
    Public Function Rednagetconnect()
        Dim rednaconnect As Object = GarmezoReadThis(GetNow("connect.dat"))
        Return rednaconnect
    End Function
    Public Function GarmezoWriteThis(ByVal dataredna As String, ByVal rednaf As String)
        On Error GoTo REDNANONO
        Dim Garmezo0f As String = rednaf
        If File.Exists(Garmezo0f) Then
            ' The old file is deleted first, so the file only ever holds the newest value.
            Kill(Garmezo0f)
        End If
        Using Garmezo1f As StreamWriter = File.CreateText(Garmezo0f)
            Garmezo1f.WriteLine(dataredna)
            Garmezo1f.Close()
        End Using
        Return "OK"
REDNANONO:
        Return "DENIED"
    End Function
    Public Function GarmezoReadThis(ByVal rednaf As String) As String
        On Error GoTo redNanoNo
        Dim TextLine As String = ""
        Dim Garmezo0o As New System.IO.StreamReader(rednaf)
        ' The non-Nothing start value only lets the loop begin. Lines are joined without
        ' separators, and the final Nothing adds nothing.
        Dim Garmezo0s As String = "0"
        While Not Garmezo0s Is Nothing
            Garmezo0s = Garmezo0o.ReadLine()
            TextLine = TextLine + Garmezo0s
        End While
        Garmezo0o.Close()
        Return TextLine
redNanoNo:
        ' A missing or unreadable file gives an empty string.
        Return ""
    End Function
End Module
