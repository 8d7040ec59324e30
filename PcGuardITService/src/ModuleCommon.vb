' Builds the HTML text of an e-mail-style status report as strings, with no document object behind
' it. GenerateHtmlLine returns one fragment per call, and callers join the fragments in order:
' body start, a table start, row fragments, table end and body end. The three Generate…Table
' functions each return a complete table, one row per log entry, file or drive. All of them share
' the module-level palette and the _sFormatNormalStart/_sFormatNormalEnd font wrapper. When the
' licence flag is False, each table function stops after three rows.
Imports System.Web

Module ModuleCommon

    ''' <summary>
    ''' Shared palette read by every generator below. The table functions also compare a row's color
    ''' against _strColorDarker and _strColorUrgentDarker to decide the next row's shade, so these
    ''' two values must stay distinct from the light ones.
    ''' </summary>
    Friend _strColorTitle As String = "#3366cc"
    Friend _strColorSubTitle As String = "#3063ca"
    Friend _strColorLight As String = "#ffffff"
    Friend _strColorDarker As String = "#eeeeee"
    Friend _strColorBody As String = "#ffffff"
    Friend _strColorUrgentTitle As String = "#B70B0E"
    Friend _strColorUrgentDarker As String = "#FF7577"
    Friend _strColorUrgentLight As String = "#FF9D9F"

    ''' <summary>
    ''' Chooses which fragment GenerateHtmlLine emits. Row-level members (SubTitle,
    ''' TwoParameterLine, EmptyLine, SpanLineStart/End, CenteredImage) emit only &lt;TR&gt; markup,
    ''' so they belong between a TableStart or TableUrgentStart and a TableEnd.
    ''' </summary>
    Public Enum enuHtmlLineType
        BodyStart
        BodyEnd
        TableStart
        TableEnd
        SubTitle
        TwoParameterLine
        ''' <summary>
        ''' The explicit 7 makes the following members 8 through 14 in order, and no member takes
        ''' the value 6; stored or cast integer values depend on this numbering.
        ''' </summary>
        EmptyLine = 7
        HorizontalLine
        Footer
        SpanLineStart
        SpanLineEnd
        TableUrgentStart
        CenteredLine
        CenteredImage
    End Enum

    ''' <summary>
    ''' Picks the background of a TwoParameterLine row; callers can alternate White and Grey to
    ''' stripe a table.
    ''' </summary>
    Public Enum enuHtmlLineColor
        White
        Grey
    End Enum

    Friend _strTextColor As String = "#000000"
    Friend _strTextSize As String = "2"
    Friend _strBodyFont As String = "Arial"
    ''' <summary>
    ''' Built once, when the module's fields are initialized, from the three fields just above it;
    ''' assigning new values to _strTextColor, _strTextSize or _strBodyFont later does not change
    ''' this string. It also relies on those fields being declared earlier in the file, since
    ''' initializers run in textual order.
    ''' </summary>
    Friend _sFormatNormalStart As String = " <FONT face=""" + _strBodyFont + """ color=""" + _strTextColor + """ size=""" + _strTextSize + """> "
    Friend _sFormatNormalEnd As String = " </FONT> "


    ''' <summary>
    ''' Returns the markup for one fragment type. _strValue is the title, heading, cell text, footer
    ''' text or image source, depending on the type. _strValue2 and _enuColor are read only by
    ''' TwoParameterLine. Both values go into the markup exactly as passed, so any escaping has to
    ''' happen before the call.
    ''' </summary>
    Public Function GenerateHtmlLine(ByVal _strValue As String, ByVal _enuLineType As enuHtmlLineType, _
    Optional ByVal _strValue2 As String = "", Optional ByVal _enuColor As enuHtmlLineColor = enuHtmlLineColor.White) As String
        Dim strLine As String = ""

        ' A value outside the listed members matches no case, so strLine stays empty and the
        ' function returns the empty string.
        Select Case _enuLineType
            Case enuHtmlLineType.BodyStart
                strLine &= "<HTML>" & vbCrLf
                strLine &= "<HEAD>"
                strLine &= "<TITLE>" & _strValue & "</TITLE></HEAD>" & vbCrLf
                strLine &= "<BODY bgColor=""" & _strColorBody & """ > " & vbCrLf

            ' Opens a three-column table with a full-width title row. A second, empty row then
            ' sets the column widths to 10% and 90%, plus a remainder column that the row
            ' fragments line up with.
            Case enuHtmlLineType.TableStart
                strLine &= "<TABLE cellSpacing=""0"" cellPadding=""1"" width=""100%"" border=""0"">" & vbCrLf
                strLine &= "<TR>"
                ' This tag is finished on the next line, which adds the background image attribute
                ' and the closing '>' before the title text.
                strLine &= "<TD align=""center"" bgColor=""" & _strColorTitle & """ colSpan=""3"" " & vbCrLf
                strLine &= " background = ""http://www.vendor-site.example//Images/HeaderBlau.gif""> "
                strLine &= "<FONT face=""" & _strBodyFont & """ color=""" + _strColorLight + """ size=""4""><STRONG>" + _strValue + "</STRONG></FONT>" & vbCrLf
                strLine &= "</TD>" & vbCrLf
                strLine &= "</TR>" & vbCrLf
                strLine &= "<TR>" & vbCrLf
                strLine &= "<TD width=""10%""></TD>" & vbCrLf
                strLine &= "<TD width=""90%""></TD>" & vbCrLf
                strLine &= "<TD></TD>" & vbCrLf
                strLine &= "</TR>" & vbCrLf

            ' Same layout as TableStart, but with the urgent title color and no background image;
            ' it is closed with the same TableEnd.
            Case enuHtmlLineType.TableUrgentStart
                strLine &= "<TABLE cellSpacing=""0"" cellPadding=""1"" width=""100%"" border=""0"">" & vbCrLf
                strLine &= "<TR>"
                strLine &= "<TD align=""center"" bgColor=""" & _strColorUrgentTitle & """ colSpan=""3"">" & vbCrLf
                strLine &= "<FONT face=""" & _strBodyFont & """ color=""" + _strColorLight + """ size=""4""><STRONG>" + _strValue + "</STRONG></FONT>" & vbCrLf
                strLine &= "</TD>" & vbCrLf
                strLine &= "</TR>" & vbCrLf
                strLine &= "<TR>" & vbCrLf
                strLine &= "<TD width=""10%""></TD>" & vbCrLf
                strLine &= "<TD width=""90%""></TD>" & vbCrLf
                strLine &= "<TD></TD>" & vbCrLf
                strLine &= "</TR>" & vbCrLf

            ' A heading row that spans all three columns, in light text on the subtitle color.
            Case enuHtmlLineType.SubTitle
                strLine &= "<TR>"
                strLine &= "<TD align=""left"" bgColor=""" & _strColorSubTitle & """ colSpan=""3"">" & vbCrLf
                strLine &= "<FONT face=""" & _strBodyFont & """ color=""" + _strColorLight + """ size=""" & _strTextSize & """>"
                strLine &= "<STRONG>" & _strValue & "</STRONG>"
                strLine &= "</FONT>" & vbCrLf
                strLine &= "</TD>" & vbCrLf
                strLine &= "</TR>" & vbCrLf

            ' The <BR> in the first cell gives the otherwise empty row a visible line height.
            Case enuHtmlLineType.EmptyLine
                strLine &= "<TR>" & vbCrLf
                strLine &= "<TD><BR></TD>" & vbCrLf
                strLine &= "<TD></TD>" & vbCrLf
                strLine &= "<TD></TD>" & vbCrLf
                strLine &= "</TR>" & vbCrLf

            ' Writes a label cell (_strValue) and a value cell (_strValue2) into the first two
            ' columns, both on one shared background. Example: _enuColor = Grey gives bgColor
            ' #eeeeee on both cells.
            Case enuHtmlLineType.TwoParameterLine
                Dim strBgColor As String
                strBgColor = ""
                If _enuColor = enuHtmlLineColor.White Then
                    strBgColor = _strColorLight
                Else
                    strBgColor = _strColorDarker
                End If

                strLine &= "<TR>" & vbCrLf
                strLine = strLine & _
                "<TD bgColor=""" + strBgColor + """>" & _
                _sFormatNormalStart & _
                _strValue & _
                _sFormatNormalEnd & _
                "</TD>" & vbCrLf
                strLine = strLine & _
                  "<TD bgColor=""" + strBgColor + """>" & _
                  _sFormatNormalStart & _
                  _strValue2 & _
                  _sFormatNormalEnd & _
                  " </TD>" & vbCrLf

                strLine &= "</TR>" & vbCrLf

            Case enuHtmlLineType.TableEnd
                strLine &= "</TABLE>" & vbCrLf

            Case enuHtmlLineType.BodyEnd
                strLine &= "</BODY>" & vbCrLf
                strLine &= "</HTML>" & vbCrLf

            ' Emits no table markup, so it goes outside a table or in a cell opened with
            ' SpanLineStart.
            Case enuHtmlLineType.HorizontalLine
                strLine &= "<HR WIDTH=""100%"" SIZE=""1"">"

            ' Small centered text wrapped in its own FONT tag, which _sFormatNormalEnd closes;
            ' intended to follow the last table.
            Case enuHtmlLineType.Footer
                strLine &= "<FONT face=""" + _strBodyFont + """ color=""" + _strTextColor + """ size=""1""> "
                strLine &= "<P align=""center"">" & _strValue & "</P>"
                strLine = strLine & _sFormatNormalEnd

            ' Opens a full-width cell and leaves it open, so the caller can place any markup
            ' inside before emitting SpanLineEnd, which closes the cell and the row.
            Case enuHtmlLineType.SpanLineStart
                strLine &= "<TR>"
                strLine &= "<TD align=""left"" bgColor=""" & _strColorLight & """ colSpan=""3"">" & vbCrLf

            Case enuHtmlLineType.SpanLineEnd
                strLine &= "</TD>" & vbCrLf
                strLine &= "</TR>" & vbCrLf

            ' Emits its own complete one-cell table, so it is used outside other tables rather
            ' than between TableStart and TableEnd.
            Case enuHtmlLineType.CenteredLine
                strLine = "<TABLE cellSpacing=""0"" cellPadding=""1"" width=""100%"" border=""0"">" & vbCrLf
                strLine = strLine & _
                "<TD align=""center"" width=""100%"">" & _
                _sFormatNormalStart & _
                _strValue & _
                _sFormatNormalEnd & _
                "</TD>" & vbCrLf
                strLine &= "</TABLE>" & vbCrLf
            ' _strValue is placed inside single quotes as the image source in a row spanning all
            ' three columns.
            Case enuHtmlLineType.CenteredImage
                strLine &= "<TR>"
                strLine &= "<TD align=""center"" colSpan=""3"">" & vbCrLf
                strLine &= "<img src='" & _strValue & "'>" & vbCrLf
                strLine &= "</TD>" & vbCrLf
                strLine &= "</TR>" & vbCrLf
        End Select
        ' Each call builds its result from an empty string; the function keeps no state between
        ' calls.
        GenerateHtmlLine = strLine
    End Function

    ''' <summary>
    ''' Turns a Collection of event log entry objects into one table of icon, type, time, source,
    ''' message, category, event ID and user name. _strPictureType is the image file extension
    ''' appended to each icon name. When bLicense is False, only the first three entries are
    ''' written.
    ''' </summary>
    Public Function GenerateEventLogTable(ByRef _EventLog As Collection, ByVal _strPictureType As String, ByVal bLicense As Boolean) As String
        Dim intCount As Long = 0
        Dim strPicture As String = ""
        Dim strTable As String = ""
        Dim strColor As String = ""

        ' The table opens without a header row; callers put a title or subtitle fragment before it
        ' if one is wanted.
        strTable = "<TABLE cellSpacing=""0"" cellPadding=""1"" width=""100%"" border=""0"">" & vbCrLf
        strColor = ""
        Dim Entry As gallelin.pcGuardITCommon.ClassEventLogEntry
        For Each Entry In _EventLog
            ' Shading alternates by looking at the previous row's color, and urgent entries use
            ' the red shades. Example: for entries normal, urgent, normal, the first row starts
            ' from "" and takes the darker shade #eeeeee. The second row follows a darker color
            ' and is urgent, so it takes #FF9D9F. The third row follows #FF9D9F, which falls into
            ' Case Else, so a normal entry takes #eeeeee again.
            Select Case strColor
                Case _strColorDarker, _strColorUrgentDarker
                    If Not Entry.Urgent Then
                        strColor = _strColorLight
                    Else
                        strColor = _strColorUrgentLight
                    End If
                Case Else
                    If Not Entry.Urgent Then
                        strColor = _strColorDarker
                    Else
                        strColor = _strColorUrgentDarker
                    End If
            End Select
            ' The icon name comes from EntryType and matches one of five fixed type strings, with
            ' the extension from _strPictureType appended. Example: Warning with "gif" ends in
            ' EventLogWarning.gif.
            strPicture = "<IMG ALT="""" SRC=""http://www.vendor.example/download/applications/pcguardit/images/1.0/"
            Select Case Entry.EntryType
                Case "Information"
                    strPicture &= "EventLogInfo." + _strPictureType + """>"
                Case "Warning"
                    strPicture &= "EventLogWarning." + _strPictureType + """>"
                Case "Error"
                    strPicture &= "EventLogError." + _strPictureType + """>"
                Case "SuccessAudit"
                    strPicture &= "EventLogSecuInfo." + _strPictureType + """>"
                Case "FailureAudit"
                    strPicture &= "EventLogSecuError." + _strPictureType + """>"
            End Select

            ' The texts that any program writes into a log are HTML-encoded, so they show as text
            ' in the report.
            strTable = strTable & _
              "<TR>" & vbCrLf & _
              "<TD width=""1%"" bgColor=""" + strColor + """>" + strPicture & _
              "</TD>" & vbCrLf & _
              "<TD width=""5%"" bgColor=""" & strColor & _
              """>" & _
              _sFormatNormalStart & _
              Entry.EntryType & _
              _sFormatNormalEnd & _
              "</TD>" & vbCrLf & _
              "<TD width=""10%"" bgColor=""" & strColor & _
              """>" & _
              _sFormatNormalStart & _
              Entry.DateTime & _
              _sFormatNormalEnd & _
              "</TD>" & vbCrLf & _
              "<TD width=""10%"" bgColor=""" & strColor & _
              """>" & _
              _sFormatNormalStart & _
              HttpUtility.HtmlEncode(Entry.Source) & _
              _sFormatNormalEnd & _
              "</TD>" & vbCrLf & _
              "<TD width=""20%"" bgColor=""" & strColor & _
              """>" & _
              _sFormatNormalStart & _
              HttpUtility.HtmlEncode(Entry.Message) & _
              _sFormatNormalEnd & _
              "</TD>" & vbCrLf & _
              "<TD width=""10%"" bgColor=""" & strColor & _
              """>" & _
              _sFormatNormalStart & _
              HttpUtility.HtmlEncode(Entry.Category) & _
              _sFormatNormalEnd & _
              "</TD>" & vbCrLf & _
              "<TD width=""10%"" bgColor=""" & strColor & _
              """>" & _
              _sFormatNormalStart & _
              Entry.EventID & _
              _sFormatNormalEnd & _
              "</TD>" & vbCrLf & _
              "<TD width=""10%"" bgColor=""" & strColor & _
              """>" & _
              _sFormatNormalStart & _
              HttpUtility.HtmlEncode(Entry.UserName) & _
              _sFormatNormalEnd & _
              "</TD>" & vbCrLf & _
              "</TR>" & vbCrLf
            ' The count is checked after the row is appended, so an unlicensed table holds three
            ' rows: the check fails at counts 1 and 2 and jumps out at 3.
            intCount += 1
            If Not bLicense And intCount > 2 Then
                GoTo EndOfFiles
            End If
        Next
' Target of the early exit; both the full loop and the jump still close the table below.
EndOfFiles:

        strTable = strTable & "</TABLE>" & vbCrLf
        GenerateEventLogTable = strTable
    End Function


    ''' <summary>
    ''' Builds a table of the monitored files whose Checked flag is True. Each row holds a status
    ''' icon, the localized activity name, the path, size, last write time and attributes. The
    ''' file's state is read live from disk through IO.FileInfo at the time of the call.
    ''' </summary>
    Public Function GenerateFileInfoTable(ByRef _colFileInfo As Collection, ByVal _strPictureType As String, ByVal bLicense As Boolean) As String
        ' A new localizer is created on every call; strings are looked up by their
        ' "FileActivityType.*" keys.
        Dim Localize As New gallelin.pcGuardITCommon.ClassLocalize("PcGuardITService.ResourcePcGuardITService")
        Dim entry As gallelin.pcGuardITCommon.ClassFilesEntry
        Dim intCount As Long
        Dim strColor As String


        Dim strPicture As String
        Dim strTable As String
        Dim strFilePathAndName As String
        Dim strFileSize As String
        Dim strLastChangeDate As String
        Dim strAttributes As String
        Dim strFileActivity As String

        strTable = ""
        strPicture = ""
        strColor = ""
        strFileActivity = ""

        intCount = 0
        strTable = "<TABLE cellSpacing=""0"" cellPadding=""1"" width=""100%"" border=""0"">" & vbCrLf
        strColor = ""
        ' Unchecked entries are skipped completely, so they neither add rows nor count toward the
        ' three-row limit.
        For Each entry In _colFileInfo
            If entry.Checked = True Then
                Try
                    strPicture = "<IMG ALT="""" SRC=""http://www.vendor.example/download/applications/pcguardit/images/1.0/"
                    strFilePathAndName = entry.FilePathAndName
                    ' Placeholders shown in the size, date and attribute cells when the file does
                    ' not exist.
                    strFileSize = "---"
                    strLastChangeDate = "---"
                    strAttributes = "---"

                    ' Creating FileInfo does not touch the disk; Exists, Length and the other
                    ' properties are read from the file system when first used below.
                    Dim FileInf As New IO.FileInfo(entry.FilePathAndName)

                    ' Same alternation as the event log table, but a missing file takes the urgent
                    ' shade. Example: an existing file after a #eeeeee row gets #ffffff, while a
                    ' missing one gets #FF9D9F.
                    Select Case strColor
                        Case _strColorDarker, _strColorUrgentDarker
                            If FileInf.Exists Then
                                strColor = _strColorLight
                            Else
                                strColor = _strColorUrgentLight
                            End If
                        Case Else
                            If FileInf.Exists Then
                                strColor = _strColorDarker
                            Else
                                strColor = _strColorUrgentDarker
                            End If
                    End Select

                    strFilePathAndName = entry.FilePathAndName
                    ' Length is turned into a readable size by the shared helper. The date and
                    ' attributes use the default ToString forms, for example "Archive, ReadOnly"
                    ' for combined flags.
                    If FileInf.Exists = True Then
                        strFileSize = gallelin.pcGuardITCommon.ClassCommon.ConvertValueToHumanReadable(FileInf.Length.ToString)
                        strLastChangeDate = FileInf.LastWriteTime.ToString
                        strAttributes = FileInf.Attributes.ToString
                    End If

                    ' Existant is OK whenever the file is present. Today is OK only if the file is
                    ' present and its last write falls on today's local date. Example: a file last
                    ' written yesterday at 23:59 shows FilesNotOK.
                    Select Case entry.Activity
                        Case "FileActivityType.Existant"
                            strFileActivity = Localize.GetLocalizedString("FileActivityType.Existant")
                            If FileInf.Exists Then
                                strPicture += "FilesOK." + _strPictureType + """>"
                            Else
                                strPicture += "FilesNotOK." + _strPictureType + """>"
                            End If
                        Case "FileActivityType.Today"
                            strFileActivity = Localize.GetLocalizedString("FileActivityType.Today")
                            If FileInf.Exists Then
                                If FileInf.LastWriteTime.Date = Now.Date Then
                                    strPicture += "FilesOK." + _strPictureType + """>"
                                Else
                                    strPicture += "FilesNotOK." + _strPictureType + """>"
                                End If
                            Else
                                strPicture += "FilesNotOK." + _strPictureType + """>"
                            End If
                    End Select
                Catch ex As Exception
                    ' Any exception while reading the file is appended in full to the path cell,
                    ' and the not-OK icon is added. The row is still written, so one bad path does
                    ' not stop the table.
                    strFilePathAndName += " " & ex.ToString
                    strPicture += "FilesNotOK." + _strPictureType + """>"
                End Try

                strTable = strTable & _
                  "<TR>" & vbCrLf & _
                  "<TD width=""1%"" bgColor=""" + strColor + """>" + strPicture + _
                  "</TD>" & vbCrLf & _
                  "<TD width=""5%"" bgColor=""" & strColor & _
                  """>" & _
                  _sFormatNormalStart & _
                  strFileActivity & _
                  _sFormatNormalEnd & _
                  "</TD>" & vbCrLf & _
                  "<TD width=""40%"" bgColor=""" & strColor & _
                  """>" & _
                  _sFormatNormalStart & _
                  strFilePathAndName & _
                  _sFormatNormalEnd & _
                  "</TD>" & vbCrLf & _
                  "<TD width=""15%"" align=""right"" bgColor=""" & strColor & _
                  """>" & _
                  _sFormatNormalStart & _
                  strFileSize & _
                  _sFormatNormalEnd & _
                  "</TD>" & vbCrLf & _
                  "<TD width=""10%"" align=""right"" bgColor=""" & strColor & _
                  """>" & _
                  _sFormatNormalStart & _
                  strLastChangeDate & _
                  _sFormatNormalEnd & _
                  "</TD>" & vbCrLf & _
                  "<TD width=""20%"" align=""right"" bgColor=""" & strColor & _
                  """>" & _
                  _sFormatNormalStart & _
                  strAttributes & _
                  _sFormatNormalEnd & _
                  "</TD>" & vbCrLf & _
                  "</TR>" & vbCrLf
                ' Counts only checked entries that produced a row; unlicensed output stops after
                ' three of them.
                intCount += 1
                If Not bLicense And intCount > 2 Then
                    GoTo EndOfFiles
                End If
            End If
        Next
EndOfFiles:
        ' The table is closed on both the normal path and the early-exit path.
        strTable = strTable & "</TABLE>" & vbCrLf
        GenerateFileInfoTable = strTable
    End Function


    ''' <summary>
    ''' Builds a table of the monitored drives whose Checked flag is True. Each row holds an icon,
    ''' the drive ID, the localized type, size, free space, description and provider name. Unlike
    ''' the file table, presence and sizes come from values already stored on each entry, not from a
    ''' live query.
    ''' </summary>
    Public Function GenerateDriveInfoTable(ByRef _colDriveInfo As Collection, ByVal _strPictureType As String, ByVal bLicense As Boolean) As String
        Dim Localize As New gallelin.pcGuardITCommon.ClassLocalize("PcGuardITService.ResourcePcGuardITService")
        Dim entry As gallelin.pcGuardITCommon.ClassDrivesEntry
        Dim intCount As Long
        Dim strPicture, strDriveSize, strDriveFreeSpace, strDriveTypeText As String
        Dim strTable As String
        Dim strColor As String

        strTable = ""
        strPicture = ""
        strColor = ""
        intCount = 0
        strDriveFreeSpace = ""
        strDriveSize = ""
        strDriveTypeText = ""

        strTable = "<TABLE cellSpacing=""0"" cellPadding=""1"" width=""100%"" border=""0"">" & vbCrLf
        strColor = ""
        For Each entry In _colDriveInfo
            If entry.Checked = True Then
                ' Alternates shades as in the other tables; a drive that is not present gets the
                ' urgent shade.
                Select Case strColor
                    Case _strColorDarker, _strColorUrgentDarker
                        If entry.DrivePresent Then
                            strColor = _strColorLight
                        Else
                            strColor = _strColorUrgentLight
                        End If
                    Case Else
                        If entry.DrivePresent Then
                            strColor = _strColorDarker
                        Else
                            strColor = _strColorUrgentDarker
                        End If
                End Select

                Try
                    strPicture = "<IMG ALT="""" SRC=""http://www.vendor.example/download/applications/pcguardit/images/1.0/"
                    ' DriveType is compared as a string; codes "0" to "6" each select a localized
                    ' type name and an icon. Code "1" and any unlisted value reuse the
                    ' unknown-type icon, and unlisted values also take the unknown-type text.
                    Select Case entry.DriveType
                        Case "0"
                            strDriveTypeText = Localize.GetLocalizedString("DriveType.Unknown")
                            strPicture += "DrivesUnknownType." + _strPictureType + """>"
                        Case "1"
                            strDriveTypeText = Localize.GetLocalizedString("DriveType.NoRootDirectory")
                            strPicture += "DrivesUnknownType." + _strPictureType + """>"
                        Case "2"
                            strDriveTypeText = Localize.GetLocalizedString("DriveType.RemovableDisk")
                            strPicture += "DrivesWechselmedium." + _strPictureType + """>"
                        Case "3"
                            strDriveTypeText = Localize.GetLocalizedString("DriveType.LocalDisk")
                            strPicture += "DrivesLokaleDisk." + _strPictureType + """>"
                        Case "4"
                            strDriveTypeText = Localize.GetLocalizedString("DriveType.NetworkDrive")
                            strPicture += "DrivesNetzlaufwerk." + _strPictureType + """>"
                        Case "5"
                            strDriveTypeText = Localize.GetLocalizedString("DriveType.CompactDisc")
                            strPicture += "DrivesCDRom." + _strPictureType + """>"
                        Case "6"
                            strDriveTypeText = Localize.GetLocalizedString("DriveType.RamDisc")
                            strPicture += "DrivesRamDisk." + _strPictureType + """>"
                        Case Else
                            strDriveTypeText = Localize.GetLocalizedString("DriveType.Unknown")
                            strPicture += "DrivesUnknownType." + _strPictureType + """>"
                    End Select
                Catch ex As Exception
                    ' If the lookup throws, the exception text is appended to the type cell and
                    ' the row is still written.
                    strDriveTypeText += " " & ex.ToString
                End Try
                ' Size and free space are shown as stored on the entry, without conversion; an
                ' absent drive shows "---" in both cells.
                If entry.DrivePresent = True Then
                    strDriveSize = entry.DriveSize
                    strDriveFreeSpace = entry.DriveFreeSpace
                Else
                    strDriveSize = "---"
                    strDriveFreeSpace = "---"
                End If

                ' A narrow empty 1% cell separates the size columns from the description and
                ' provider columns.
                strTable = strTable & _
                "<TR>" & vbCrLf & _
                "<TD width=""2%"" bgColor=""" + strColor + """>" + strPicture + _
                "</TD>" & vbCrLf & _
                "<TD width=""3%"" bgColor=""" & strColor & _
                """>" & _
                _sFormatNormalStart & _
                entry.DriveID & _
                _sFormatNormalEnd & _
                "</TD>" & vbCrLf & _
                "<TD width=""15%"" bgColor=""" & strColor & _
                """>" & _
                _sFormatNormalStart & _
                strDriveTypeText & _
                _sFormatNormalEnd & _
                "</TD>" & vbCrLf & _
                "<TD width=""5%"" align=""right"" bgColor=""" & strColor & _
                """>" & _
                _sFormatNormalStart & _
                strDriveSize & _
                _sFormatNormalEnd & _
                "</TD>" & vbCrLf & _
                "<TD width=""5%"" align=""right"" bgColor=""" & strColor & _
                """>" & _
                _sFormatNormalStart & _
                strDriveFreeSpace & _
                _sFormatNormalEnd & _
                "</TD>" & vbCrLf & _
                "<TD width=""1%"" bgColor=""" & strColor & _
                """></TD>" & vbCrLf & _
                "<TD width=""30%"" bgColor=""" & strColor & _
                """>" & _
                _sFormatNormalStart & _
                entry.DriveDescription & _
                _sFormatNormalEnd & _
                "</TD>" & vbCrLf & _
                "<TD width=""30%"" bgColor=""" & strColor & _
                """>" & _
                _sFormatNormalStart & _
                entry.DriveProviderName & _
                _sFormatNormalEnd & _
                "</TD>" & vbCrLf & _
                "</TR>" & vbCrLf
                ' As in the other tables, the limit is checked after appending, so unlicensed
                ' output holds at most three checked drives.
                intCount += 1
                If Not bLicense And intCount > 2 Then
                    GoTo EndOfDrives
                End If
            End If
        Next
EndOfDrives:
        ' Closed after the loop or after the early jump, so the returned table is always
        ' terminated.
        strTable = strTable & "</TABLE>" & vbCrLf
        GenerateDriveInfoTable = strTable
    End Function


End Module
