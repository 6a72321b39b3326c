''' <summary>
''' Parses an SRT subtitle file in two passes. The first pass counts purely numeric lines to size
''' the shared SRTtitle array and to give the return value. The second pass turns each "start --&gt;
''' end" line into numbers and joins them with the text lines that follow as "start^end^text". Each
''' text line is also echoed into VIKImain.ListBox3 as it is read. A missing file returns 0 and
''' leaves SRTtitle untouched.
''' </summary>
Module SrtParser
    Public SRTtitle() As String
    Public Function SRTFileAnalysis(ByVal SrtFileName As String) As Integer
        Dim t1, t2, t3 As Integer
        Dim f1, f2, f3 As Integer
        Dim TmpTitle As String = ""
        Dim str1 As String
        Dim Filenumber As Integer
        Dim RowNUmber As Integer
        str1 = ""

        Dim SRTtmp(2) As String

        ' From here a failing statement, such as a CInt on a malformed time, is skipped and
        ' reading continues.
        On Error Resume Next

        If Dir(SrtFileName, vbNormal) = "" Then
            SRTFileAnalysis = 0
            Exit Function
        End If

        '檢查有幾行字幕

        Filenumber = FreeFile()
        ' Starting at 1 makes RowNUmber - 1 equal the count of numeric lines; cues fill SRTtitle
        ' from index 1, so index 0 stays empty.
        RowNUmber = 1
        FileOpen(Filenumber, SrtFileName, OpenMode.Input, OpenAccess.Default, OpenShare.LockRead)
        Do While Not EOF(Filenumber)
            str1 = LineInput(Filenumber)

            If IsNumeric(str1) Then
                RowNUmber = RowNUmber + 1
            End If
        Loop
        FileClose(Filenumber)

        SRTFileAnalysis = RowNUmber - 1

        ReDim SRTtitle(RowNUmber - 1)

        Filenumber = FreeFile()
        RowNUmber = 1

        Dim StartEndFlag As Boolean = False

        FileOpen(Filenumber, SrtFileName, OpenMode.Input, OpenAccess.Default, OpenShare.LockRead)
        Do While Not EOF(Filenumber)
            str1 = LineInput(Filenumber)
            str1 = Trim(str1)
            If StartEndFlag Then
                If IsNumeric(str1) = False Then
                    If Len(str1) <> 0 Then
                        TmpTitle = TmpTitle + str1 & "-CRLF-"
                        ' Adds the text gathered so far with the markers removed, so a cue with
                        ' lines "A" and "B" adds "A" and then "AB".
                        VIKImain.ListBox3.Items.Add(Replace(TmpTitle, "-CRLF-", ""))
                    End If
                Else
                    StartEndFlag = False
                    ' With no text, ten spaces stand in so that cutting the last 6 characters
                    ' below removes padding and not the end time; the result is "start^end^".
                    If Len(TmpTitle) = 0 Then TmpTitle = Space(10)
                    SRTtitle(RowNUmber) = SRTtmp(1) & "^" & SRTtmp(2) & "^" & TmpTitle
                    ' Cuts the trailing "-CRLF-" (6 characters): "1000^2500^Hi-CRLF-" becomes
                    ' "1000^2500^Hi". Markers between lines of one cue remain.
                    SRTtitle(RowNUmber) = Trim(Left(SRTtitle(RowNUmber), Len(SRTtitle(RowNUmber)) - 6))
                    TmpTitle = ""
                    RowNUmber = RowNUmber + 1


                End If

            End If
            f1 = InStr(1, str1, "-->")
            If f1 > 0 Then
                SRTtmp(1) = Trim(Left(str1, f1 - 1))


                f2 = InStr(1, SRTtmp(1), ":")
                f3 = InStr(f2 + 1, SRTtmp(1), ":")
                ' Hours and minutes become milliseconds, and the part after the second colon is
                ' added as CInt reads it. "00:01:02,500" gives 60000 plus that value, which is
                ' 2500 under a culture where the comma groups thousands.
                t1 = CInt(Left(SRTtmp(1), f2 - 1)) * 3600000
                t2 = CInt(Mid(SRTtmp(1), f2 + 1, f3 - f2 - 1)) * 60000
                t3 = CInt(Mid(SRTtmp(1), f3 + 1, Len(SRTtmp(1)) - f3))
                SRTtmp(1) = CStr(t1 + t2 + t3)

                SRTtmp(2) = Trim(Right(str1, Len(str1) - f1 - 3))
                f2 = InStr(1, SRTtmp(2), ":")
                f3 = InStr(f2 + 1, SRTtmp(2), ":")
                t1 = CInt(Left(SRTtmp(2), f2 - 1)) * 3600000
                t2 = CInt(Mid(SRTtmp(2), f2 + 1, f3 - f2 - 1)) * 60000
                t3 = CInt(Mid(SRTtmp(2), f3 + 1, Len(SRTtmp(2)) - f3))
                SRTtmp(2) = CStr(t1 + t2 + t3)

                StartEndFlag = True
            End If
            ' Lets the form repaint and handle input during a long read.
            Application.DoEvents()
        Loop
        ' The last cue has no following numeric line to close it, so it is stored here after the
        ' loop.
        SRTtitle(RowNUmber) = SRTtmp(1) & "^" & SRTtmp(2) & "^" & TmpTitle
        SRTtitle(RowNUmber) = Trim(Left(SRTtitle(RowNUmber), Len(SRTtitle(RowNUmber)) - 6))


        FileClose(Filenumber)
End Function

End Module
