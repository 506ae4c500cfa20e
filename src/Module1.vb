Imports System.Windows.Forms
Imports System.IO
Imports System.Runtime.InteropServices


Module Module1

    Public Declare Function GetShortPathNameA Lib "kernel32" (ByVal LongPath As String, ByVal lpszShortPath As String, ByVal cchBuffer As Integer) As Integer
    Public Sub main()
        MsgBox("this is my module")
    End Sub

    Public Sub Refresh()
        With Form1.ListView1
            ' Clear drops columns as well as items, so the columns are rebuilt on every refresh.
            .Clear()

            .Columns.Clear()
            .View = View.Details


            .Columns.Add("Filename", 110, HorizontalAlignment.Left)
            .Columns.Add("Extension", 100, HorizontalAlignment.Left)
            .Columns.Add("Bytes", 75, HorizontalAlignment.Right)
        End With
        Dim di As DirectoryInfo
        Dim fi As FileInfo
        Dim lvi As ListViewItem
        Dim files As FileInfo()

        ' GetFiles lists only the top level of the folder typed in txtsdir; a missing folder lists nothing.
        If Not Directory.Exists(Form1.txtsdir.Text) Then Exit Sub
        di = New DirectoryInfo(Form1.txtsdir.Text)
        files = di.GetFiles()
        For Each fi In files
            ' Matching is case-sensitive, so only these three spellings are listed; ".bIn" would
            ' be skipped.
            Select Case fi.Extension
                Case ".bin", ".BIN", ".Bin"
                    lvi = New ListViewItem(fi.Name)
                    lvi.SubItems.Add(fi.Extension)
                    lvi.SubItems.Add(fi.Length)
                    Form1.ListView1.Items.Add(lvi)
            End Select


        Next fi
    End Sub

    Public Sub Refresh2()
        With Form1.ListView2
            .Clear()

            .Columns.Clear()
            .View = View.Details
            .Columns.Add("Filename", 110, HorizontalAlignment.Left)
            .Columns.Add("Extension", 100, HorizontalAlignment.Left)
            .Columns.Add("Bytes", 75, HorizontalAlignment.Right)
        End With
        Dim di As DirectoryInfo
        Dim fi As FileInfo
        Dim lvi As ListViewItem
        Dim files As FileInfo()

        If Not Directory.Exists(Form1.txtpaddir.Text) Then Exit Sub
        di = New DirectoryInfo(Form1.txtpaddir.Text)
        files = di.GetFiles()
        For Each fi In files

            Select Case fi.Extension
                Case ".bin", ".BIN", ".Bin"
                    lvi = New ListViewItem(fi.Name)
                    lvi.SubItems.Add(fi.Extension)
                    lvi.SubItems.Add(fi.Length)
                    Form1.ListView2.Items.Add(lvi)

            End Select
        Next fi


    End Sub

    Public Sub padfile()
        Dim padyn As Boolean
        Dim answer As Integer

        Dim myprocess As New Process()
        Dim selectfl, batfl, nstring As String



        ' Pads nothing without a focused item in ListView2; column 0 holds the file name.
        If Form1.ListView2.FocusedItem Is Nothing Then Exit Sub
        selectfl = Form1.ListView2.FocusedItem.SubItems(0).Text
        batfl = Form1.cmbpad.Text + ".bat"
        ' Quoting keeps a path with spaces as one argument to the script.
        nstring = " """ + Form1.txtpaddir.Text + "\" + selectfl + """"
        answer = MsgBox("PAD Selected File?", MsgBoxStyle.YesNo)
        If answer = MsgBoxResult.Yes Then

            padyn = True

        Else

            padyn = False

        End If

        If padyn Then

            With myprocess.StartInfo
                .UseShellExecute = False
                .RedirectStandardOutput = True
                .CreateNoWindow = True
                .FileName = "cmd.exe"
                ' cmd looks up the script name in its working directory or PATH.
                .Arguments = " /C " + batfl + nstring
            End With
            myprocess.Start()

            Form1.lblpading.Visible = True
            ' Paints the label before the wait holds up the window.
            Application.DoEvents()

            ' Reads the script's output, so that it never blocks on a full pipe, and waits so that
            ' Refresh2 lists the sizes after padding.
            myprocess.StandardOutput.ReadToEnd()
            myprocess.WaitForExit()
            Form1.lblpading.Visible = False
            myprocess.Dispose()

        End If
        Refresh2()

    End Sub

    Public Sub shpath()


    End Sub

    Function GetShortPathFile(longpath As String) As String

        Dim lngPath As Integer
        Dim strShortPath As String
        ' A 40-character path gets a 41-character buffer, the extra slot for the terminator. A short
        ' path can be longer (a.html is A~1.HTM): then the API returns the size it needs, and is asked again.
        lngPath = Len(longpath) + 1
        strShortPath = New String(Chr(0), lngPath)
        lngPath = GetShortPathNameA(longpath, strShortPath, lngPath)
        If lngPath > Len(strShortPath) Then
            strShortPath = New String(Chr(0), lngPath)
            GetShortPathNameA(longpath, strShortPath, lngPath)
        End If
        Return strShortPath.Substring(0, strShortPath.IndexOf(Chr(0)))
    End Function


End Module
