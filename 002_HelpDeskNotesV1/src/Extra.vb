Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Public Class Extra

    ''' <summary>
    ''' Win32 call used by ReduceMemoryUsage; passing -1 for both sizes asks Windows to trim the
    ''' process's working set.
    ''' </summary>
    <DllImport("kernel32.dll")> _
    Private Overloads Shared Function SetProcessWorkingSetSize(ByVal hProcess As System.IntPtr, ByVal dwMinimumWorkingSetSize As IntPtr, ByVal dwMaximumWorkingSetSize As IntPtr) As Boolean

    End Function

    ''' <summary>
    ''' The flag starts cleared, so the first WaitForPageLoad waits until a document completes.
    ''' </summary>
    Public Sub New()
        pageready = False
    End Sub

    ''' <summary>
    ''' Shifts each character code up by the code of the matching key character, cycling through the
    ''' key: with key "ab", the first, third and fifth characters use "a". An empty key returns the
    ''' text unchanged.
    ''' </summary>
    Public Shared Function EncryptCaesar(ByVal text As String, ByVal key As String) As String
        If Not key = String.Empty Then
            Dim binary As String = String.Empty
            Dim keycount As Integer = 0
            For Each c As Char In text
                Dim a As Integer = AscW(c)
                a = a + AscW(key(keycount))
                ' Only characters below 255 wrap, so that every character decrypts back.
                If a > 255 AndAlso AscW(c) < 255 Then
                    ' Wrap example: a code of 200 plus a key code of 100 gives 300, which becomes
                    ' 45. DecryptCaesar turns 45 - 100 = -55 back into 255 - 55 = 200.
                    a = a - 255
                End If
                binary = binary & ChrW(a)
                keycount += 1
                If keycount > key.Length - 1 Then
                    keycount = 0
                End If
            Next
            Return binary
        Else
            Return text
        End If
    End Function

    ''' <summary>
    ''' Reverses EncryptCaesar with the same key by subtracting each key character's code in the
    ''' same cycle. A negative result marks a wrap and gets 255 added back.
    ''' </summary>
    Public Shared Function DecryptCaesar(ByVal text As String, ByVal key As String) As String
        If Not key = String.Empty Then
            Dim binary As String = String.Empty
            Dim keycount As Integer = 0
            For Each c As Char In text
                Dim a As Integer = AscW(c)
                a = a - AscW(key(keycount))
                If a < 0 Then
                    a = 255 + a
                End If
                binary = binary & ChrW(a)
                keycount += 1
                If keycount > key.Length - 1 Then
                    keycount = 0
                End If
            Next
            Return binary
        Else
            Return text
        End If
    End Function

    ''' <summary>
    ''' Picks the largest unit, in steps of 1024, that the value reaches and rounds to two decimals:
    ''' 1536 gives "1.5 kB" and 5368709120 gives "5 GB". The number uses the current culture's
    ''' decimal separator, and WithUnits False leaves off the unit text.
    ''' </summary>
    Public Shared Function FormatBytes(ByVal BytesCaller As ULong, ByVal WithUnits As Boolean) As String
        Dim Kilobyte = 1024
        Dim Megabyte = 1048576
        Dim Gigabyte = 1073741824
        Dim Terabyte = 1099511627776
        Dim Result As Double
        Dim Type As String = ""
        Select Case BytesCaller
            Case Is >= Terabyte
                Result = (BytesCaller / Terabyte)
                Select Case WithUnits
                    Case True
                        Type = Math.Round(Result, 2).ToString & " TB"
                    Case False
                        Type = Math.Round(Result, 2).ToString
                End Select
            Case Gigabyte To Terabyte - 1
                Result = (BytesCaller / Gigabyte)
                Select Case WithUnits
                    Case True
                        Type = Math.Round(Result, 2).ToString & " GB"
                    Case False
                        Type = Math.Round(Result, 2).ToString
                End Select
            Case Megabyte To Gigabyte - 1
                Result = (BytesCaller / Megabyte)
                Select Case WithUnits
                    Case True
                        Type = Math.Round(Result, 2).ToString & " MB"
                    Case False
                        Type = Math.Round(Result, 2).ToString
                End Select
            Case Kilobyte To Megabyte - 1
                Result = (BytesCaller / Kilobyte)
                Select Case WithUnits
                    Case True
                        Type = Math.Round(Result, 2).ToString & " kB"
                    Case False
                        Type = Math.Round(Result, 2).ToString
                End Select
            Case 0 To Kilobyte - 1
                Result = BytesCaller
                Select Case WithUnits
                    Case True
                        Type = Math.Round(Result, 2).ToString & " bytes"
                    Case False
                        Type = Math.Round(Result, 2).ToString
                End Select
            Case Else
                Type = ""
        End Select
        Return Type
    End Function

    ''' <summary>
    ''' Moving the caret to position 0 and calling ScrollToCaret brings the first line into view;
    ''' the caret stays there afterwards.
    ''' </summary>
    Public Shared Sub ScrollToSart(ByVal txtCon As System.Windows.Forms.TextBoxBase)
        txtCon.SelectionStart = 0
        txtCon.ScrollToCaret()
    End Sub

    Public Shared Sub ScrollToEnd(ByVal txtCon As System.Windows.Forms.TextBoxBase)
        ' Placing the caret after the last character makes ScrollToCaret show the end of the text.
        txtCon.SelectionStart = txtCon.Text.Length
        txtCon.ScrollToCaret()
    End Sub


    ''' <summary>
    ''' Downloads the reply page of a remote IP-check service and strips every character that is not
    ''' a digit or a dot, leaving the dotted address. The call blocks until the reply arrives, and
    ''' network errors throw from DownloadString.
    ''' </summary>
    Public Shared Function GetExtIP() As String
        Dim pattern As String = "[^0-9\.]"
        Dim external_ip As String = New System.Net.WebClient().DownloadString("http://checkip.dyndns.org")
        Return Regex.Replace(external_ip, pattern, "")
    End Function

    Public Shared Sub RemoveEmptyLines(ByVal txtCon As System.Windows.Forms.TextBoxBase)
        With txtCon
            ' Lines that are empty or hold only whitespace are dropped, and assigning Lines
            ' replaces the whole text with the lines that remain.
            .Lines = .Lines.Where(Function(s) s.Trim.Length > 0).Select(Function(s) s).ToArray
        End With
    End Sub

    Public Shared Sub FormScreenShot(ByVal SenderForm As Form, ByVal Path As String)
        With SenderForm
            ' Captures the whole form, border included, at its current size and always writes BMP
            ' data, whatever extension Path has. Using disposes the bitmap after saving.
            Using bmp As New Bitmap(.Width, .Height)
                .DrawToBitmap(bmp, Rectangle.FromLTRB(0, 0, .Width, .Height))
                bmp.Save(Path, System.Drawing.Imaging.ImageFormat.Bmp)
            End Using
        End With
    End Sub

    Public Shared Function TimeForFiles() As String
        ' Turns the current time, in the current culture's format, into text usable in file names.
        ' Colons and slashes become "-" and spaces become "---", so a time part "13:45:10" becomes
        ' "13-45-10". The result starts with a space.
        Dim ReformatString As String = " " & Regex.Replace(Regex.Replace(DateTime.Now.ToString, "[:/]", "-"), " ", "---")
        Return ReformatString
    End Function

    Public Shared Sub CreateShortcut(ByVal SourceFile As String, ByVal TargetFolder As String, ByVal TargetFileName As String, Optional ByVal sArguments As String = "", Optional ByVal sWorkingDir As String = "", Optional ByVal sDescription As String = "", Optional ByVal sIconPath As String = "")
        ' The .lnk path is built from folder and name with a backslash. An existing shortcut is
        ' never overwritten; a message box appears instead. Each optional setting is applied only
        ' when it is not empty.
        Dim FullTargetPath As String = TargetFolder & "\" & TargetFileName & ".lnk"
        If IO.File.Exists(FullTargetPath) = False Then
            Dim wsh As IWshRuntimeLibrary.IWshShortcut
            With New IWshRuntimeLibrary.WshShell
                wsh = .CreateShortcut(FullTargetPath)
                wsh.TargetPath = SourceFile
                If sArguments.Length > 0 Then
                    wsh.Arguments = sArguments
                End If
                If sWorkingDir.Length > 0 Then
                    wsh.WorkingDirectory = sWorkingDir
                End If
                If sDescription.Length > 0 Then
                    wsh.Description = sDescription
                End If

                If sIconPath.Length > 0 Then
                    wsh.IconLocation = sIconPath
                End If

                ' Save writes the .lnk file to disk; before this the shortcut exists only in
                ' memory.
                wsh.Save()
            End With
        Else
            MessageBox.Show("Diese Verknüpfung existiert bereits!", "Info")
        End If
    End Sub


    Private _pageready As Boolean
    ''' <summary>
    ''' Kept in a field so PageWaiter can remove the same delegate instance that was added; a newly
    ''' built lambda would not match it.
    ''' </summary>
    Private PageWaiterHandler As WebBrowserDocumentCompletedEventHandler
    Private Property pageready As Boolean
        Get
            Return _pageready
        End Get
        Set(value As Boolean)
            _pageready = value
        End Set
    End Property

    ''' <summary>
    ''' Blocks the caller while still pumping window messages with DoEvents, until PageWaiter
    ''' reports a complete document. It then clears the flag so the same instance can wait again. It
    ''' has to be called before the document completes, or the loop has nothing to end it.
    ''' </summary>
    Public Sub WaitForPageLoad(ByVal Bro As System.Windows.Forms.WebBrowser)

        PageWaiterHandler = Sub() PageWaiter(Bro)
        AddHandler Bro.DocumentCompleted, PageWaiterHandler

        Do While Not pageready
            Application.DoEvents()
        Loop

        pageready = False

    End Sub

    Private Sub PageWaiter(ByVal Bro As System.Windows.Forms.WebBrowser)

        ' DocumentCompleted also fires for frames, so the wait ends only once the browser's
        ' ReadyState is Complete.
        If Bro.ReadyState = WebBrowserReadyState.Complete Then

            pageready = True

            RemoveHandler Bro.DocumentCompleted, PageWaiterHandler

        End If

    End Sub

    Public Shared Sub ReduceRam()
        ReduceMemoryUsage()
    End Sub

    Private Shared Sub ReduceMemoryUsage()
        Try
            ' Collecting and then waiting for finalizers frees managed memory before the working
            ' set is trimmed. The kernel32 call runs only on Windows NT platforms, and any
            ' exception is swallowed.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            If (Environment.OSVersion.Platform = PlatformID.Win32NT) Then
                SetProcessWorkingSetSize(System.Diagnostics.Process.GetCurrentProcess().Handle, New IntPtr(-1), New IntPtr(-1))
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns "WidthxHeight" of the screen, for example "1920x1040" for the working area, which
    ''' leaves out taskbars and docked bars, or "1920x1080" for the full bounds.
    ''' </summary>
    Public Shared Function Resolution(ByVal ChoosenScreen As Screen, ByVal WorkResolution As Boolean) As String
        Resolution = ""
        Select Case WorkResolution
            Case True
                Resolution = ChoosenScreen.WorkingArea.Width & "x" & ChoosenScreen.WorkingArea.Height
            Case False
                Resolution = ChoosenScreen.Bounds.Width & "x" & ChoosenScreen.Bounds.Height
            Case Else
                Resolution = "0x0"
        End Select
    End Function

End Class
