''' <summary>
''' Saves and restores a palette window's settings in Conf.ini, in a given folder, as a flat run of
''' name-and-integer records. WriteINIData writes them in a fixed order: rows, columns, gap, cell
''' width and height, the four display checks, the style, always-on-top, auto-hide and the two theme
''' checks. ReadINIData reads records until end of file, sets menu checks as it meets them, and
''' applies the layout with one SetPaletteStyle call at the end. Both directions share the module's
''' iniRecord buffer and fileFullName. The folder-taking overloads catch and drop every exception,
''' so a failed save or load shows nothing.
''' </summary>
Module modReadWriteINI
    Public confFilename As String = "Conf.ini"
    Private fileFullName As String

    Public Sub WriteINIData(ByVal LocalAppDir As String, ByVal frm As Form, ByVal palette As GenoColor.PaletteControl_new)
        Try
            fileFullName = LocalAppDir & "\" & confFilename
            Dim aFileNumber As Integer = FreeFile()

            ' Binary mode creates the file when it is absent. The Finally below closes the handle
            ' even when a record fails.
            FileOpen(aFileNumber, fileFullName, OpenMode.Binary)
            Try
                ' A form that is not a frmPalette throws here, after the file is already open; the
                ' handle is still closed and the error dropped.
                WriteINIData(DirectCast(frm, frmPalette), palette, aFileNumber)
            Finally
                FileClose(aFileNumber)
            End Try

        Catch ex As Exception
            'quietly ignore
        End Try
    End Sub

    Public Sub WriteINIData(ByVal frm As frmPalette, ByVal palette As GenoColor.PaletteControl_new, ByVal fileNumber As Integer)
        With palette
            'Layout
            iniRecord.Name = "CustomRows"
            iniRecord.valueInt = .Rows
            FilePut(fileNumber, iniRecord)

            iniRecord.Name = "CustomCols"
            iniRecord.valueInt = .Cols
            FilePut(fileNumber, iniRecord)

            iniRecord.Name = "CustomGap"
            iniRecord.valueInt = .cGap
            FilePut(fileNumber, iniRecord)

            iniRecord.Name = "CellWidth"
            iniRecord.valueInt = .cWidth
            FilePut(fileNumber, iniRecord)

            iniRecord.Name = "CellHeight"
            iniRecord.valueInt = .cHeight
            FilePut(fileNumber, iniRecord)

            'Display
            iniRecord.Name = "DisplayRGB"
            ' Checked is a Boolean stored through implicit conversion, so True becomes -1 and
            ' False 0. On reading, CBool turns any nonzero value back into True.
            iniRecord.valueInt = frm.menuShowRGB.Checked
            FilePut(fileNumber, iniRecord)

            iniRecord.Name = "DisplayHEX"
            iniRecord.valueInt = frm.menuShowHEX.Checked
            FilePut(fileNumber, iniRecord)

            iniRecord.Name = "DisplayHSB"
            iniRecord.valueInt = frm.menuShowHSB.Checked
            FilePut(fileNumber, iniRecord)

            iniRecord.Name = "DisplayCMYK"
            iniRecord.valueInt = frm.menuShowCMYK.Checked
            FilePut(fileNumber, iniRecord)

            'Layout 
            iniRecord.Name = "Layout"
            ' The style is stored as its underlying integer and cast back to pStyle when read.
            iniRecord.valueInt = CInt(.Style)
            FilePut(fileNumber, iniRecord)

            'Other Controls
            iniRecord.Name = "AlwaysOnTop"
            iniRecord.valueInt = frm.menuAlwaysOnTop.Checked
            FilePut(fileNumber, iniRecord)

            iniRecord.Name = "AutoHide"
            iniRecord.valueInt = frm.menuAutoHide.Checked
            FilePut(fileNumber, iniRecord)
        End With


        With palette
            'Theme
            iniRecord.Name = "ThemeStandard"
            iniRecord.valueInt = frm.menuTheme_Standard.Checked
            FilePut(fileNumber, iniRecord)

            iniRecord.Name = "ThemeBlack"
            iniRecord.valueInt = frm.menuTheme_Black.Checked
            FilePut(fileNumber, iniRecord)
        End With

    End Sub

    Public Sub ReadINIData(ByVal LocalAppDir As String, ByVal frm As frmPalette,
                           ByVal palette As GenoColor.PaletteControl_new)
        Try
            fileFullName = LocalAppDir & "\" & confFilename
            ReadINIData(frm, palette, fileFullName)

        Catch ex As Exception
            'ignore silently
        End Try
    End Sub


    ''' <summary>
    ''' Records may come in any order because each is matched by Name. Unknown names are skipped,
    ''' and a repeated name keeps its last value.
    ''' </summary>
    Public Sub ReadINIData(ByRef frm As frmPalette, ByRef palette As GenoColor.PaletteControl_new, ByVal fileFullName As String)
        Dim FileNum As Integer = FreeFile()
        Dim INIFileName As String
        ' Layout values missing from the file reach SetPaletteStyle as 0, and a missing style as
        ' the pStyle member valued 0.
        Dim iRows As Integer
        Dim iCols As Integer
        Dim iGap As Integer
        Dim iWidth As Integer
        Dim iHeight As Integer
        Dim iPaletteStyle As GenoColor.PaletteControl_new.pStyle

        ' Dir returns the file's name only when the file exists, so a missing Conf.ini leaves the
        ' form and palette untouched.
        INIFileName = Dir(fileFullName, FileAttribute.Normal)
        If INIFileName = confFilename Then
            FileOpen(FileNum, fileFullName, OpenMode.Binary)
            Try
                While Not EOF(FileNum)
                    ' Reads one record of the same structure that WriteINIData wrote with FilePut.
                    FileGet(FileNum, iniRecord)
                    Console.WriteLine(iniRecord.Name & ": " & iniRecord.valueInt)

                    Select Case iniRecord.Name
                        Case "CustomRows"
                            iRows = iniRecord.valueInt
                        Case "CustomCols"
                            iCols = iniRecord.valueInt
                        Case "CustomGap"
                            iGap = iniRecord.valueInt
                        Case "CellWidth"
                            iWidth = iniRecord.valueInt
                        Case "CellHeight"
                            iHeight = iniRecord.valueInt


                        Case "DisplayRGB"
                            frm.menuShowRGB.Checked = CBool(iniRecord.valueInt)
                        Case "DisplayHEX"
                            frm.menuShowHEX.Checked = CBool(iniRecord.valueInt)
                        Case "DisplayHSB"
                            frm.menuShowHSB.Checked = CBool(iniRecord.valueInt)
                        Case "DisplayCMYK"
                            frm.menuShowCMYK.Checked = CBool(iniRecord.valueInt)

                        Case "Layout"
                            iPaletteStyle = CType(iniRecord.valueInt, GenoColor.PaletteControl_new.pStyle)

                        Case "AlwaysOnTop"
                            frm.menuAlwaysOnTop.Checked = CBool(iniRecord.valueInt)
                        Case "AutoHide"
                            frm.menuAutoHide.Checked = CBool(iniRecord.valueInt)

                        Case "ThemeStandard"
                            frm.menuTheme_Standard.Checked = CBool(iniRecord.valueInt)
                        Case "ThemeBlack"
                            frm.menuTheme_Black.Checked = CBool(iniRecord.valueInt)
                    End Select

                End While

                ' Applied once after all records, so rows, columns, cell size and gap change
                ' together. An exception earlier in the loop skips this step, but the menu checks
                ' already read stay set.
                palette.SetPaletteStyle(iPaletteStyle, iRows, iCols, iWidth, iHeight, iGap)
            Finally
                'release file access
                FileClose(FileNum)
            End Try
        Else
            'file does not exist
        End If

    End Sub

    Public Structure GenoPaletteRecord
        Public Name As String
        Public valueInt As Integer
    End Structure

    ''' <summary>
    ''' One module-level record used as the buffer for every FilePut and FileGet in both directions.
    ''' </summary>
    Private iniRecord As GenoPaletteRecord

End Module
