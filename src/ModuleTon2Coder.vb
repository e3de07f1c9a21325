' Keeps the coder's settings in module-level globals and moves them between the option dialogs,
' the main form and a key=value text file in the application's startup folder. PlSaveCoderOptions
' first copies control states into the globals, then rewrites the file as one line per option in
' the order set by the OPTION_CODER_ constants. PlLoadCoderOptions reads the file back by line
' position, sets each global and pushes it into its control. It also turns the stored main speed
' into a dot length with ConvCwSpeedToDotLength and stores the result in IntDot. A file written by
' the save routine is therefore the only layout the loader reads correctly.
Partial Module ModuleTon2Coder

    ' coder configuration (ton2coder.ini)
    Public Const OPTIONS_CODER_MAX As Integer = 21                          ' coder options max.
    ''' <summary>
    ''' The leading backslash lets this be appended directly to Application.StartupPath to form the
    ''' full file path.
    ''' </summary>
    Public Const StrSaveCoderMainOptionsPath As String = "\ton2coder.ini"   ' Save settings Path
    Public Const SETTING_ALL As Integer = 0
    Public Const SETTING_KIHON As Integer = 1
    ''' <summary>
    ''' The signal globals hold "RTS" or "DTR", which are the only two values the loader maps back
    ''' to radio buttons.
    ''' </summary>
    Public StrCoderOptionA1aPort As String                           ' port selected for A1A 自動 A1A 機能を使用するのポート
    Public StrCoderOptionA1aSignal As String                         ' signal selected "RTS" or "DTR"
    Public StrCoderOptionF2aPort As String
    Public StrCoderOptionF2aSignal As String
    ''' <summary>
    ''' Written to the file as "True" or "False" by string concatenation, and read back through
    ''' implicit String-to-Boolean conversion.
    ''' </summary>
    Public BlCoderOptionSamePort As Boolean                         ' default=false
    Public StrCoderOptionDisplay As String                      ' CW Text Display Size
    Public IntCoderOptionSpeed As Integer                       'Code Speed
    Public IntCoderOptionSpeed01 As Integer                       'CW SPD Main 01
    Public IntCoderOptionSpeed02 As Integer                       'CW SPD Main 02
    Public IntCoderOptionSpeed03 As Integer                       'CW SPD Main 03
    Public IntCoderOptionSpeed04 As Integer                       'CW SPD Main 04
    Public StrCoderOptionSendMode As String                       'Send mode selected "A1A"
    Public IntCoderOptionToneFreq As Integer
    Public BlCoderOptionWithPtt As Boolean                     'With PTT. Default=false
    Public BlCoderOptionCheckBeforeTx As Boolean               'Check commands before sending
    Public StrCoderPresetCwF1 As String                         ' Text Box F1 キーに設定されているコマンド F1 key command
    Public StrCoderPresetCwF2 As String
    Public StrCoderPresetCwF3 As String
    Public StrCoderPresetCwF4 As String
    Public StrCoderPresetCwF5 As String
    Public StrCoderOptionTeiseifugou As String


    '  ton2coder_option
    Public Const OPTION_CODER_A1APORT As Integer = 1                '' A1A port
    ''' <summary>
    ''' Each value here is the 1-based line position of its setting in the ini file as well as its
    ''' Select Case label; the loader goes by position, not by the key text, so renumbering or
    ''' reordering these makes existing files load into the wrong settings.
    ''' </summary>
    Public Const OPTION_CODER_A1ASIGNAL As Integer = 2              '' A1A signal
    Public Const OPTION_CODER_F2APORT As Integer = 3
    Public Const OPTION_CODER_F2ASIGNAL As Integer = 4
    Public Const OPTION_CODER_SAMEPORT As Integer = 5
    Public Const OPTION_CODER_DISPLAY As Integer = 6                '' text display size
    Public Const OPTION_CODER_SPEED As Integer = 7                  '' resume code speed
    Public Const OPTION_CODER_SPEED01 As Integer = 8                 '' CW SPD Main 01
    Public Const OPTION_CODER_SPEED02 As Integer = 9                 '' CW SPD Main 02
    Public Const OPTION_CODER_SPEED03 As Integer = 10                 '' CW SPD Main 03
    Public Const OPTION_CODER_SPEED04 As Integer = 11                 '' CW SPD Main 04
    Public Const OPTION_CODER_SENDMODE As Integer = 12                 '' Send mode
    Public Const OPTION_CODER_TONE As Integer = 13
    Public Const OPTION_CODER_WITH_PTT As Integer = 14                '' add ptt
    Public Const OPTION_CODER_CHECK_BEFORE As Integer = 15
    Public Const OPTION_CODER_PRESET_F1 As Integer = 16
    Public Const OPTION_CODER_PRESET_F2 As Integer = 17
    Public Const OPTION_CODER_PRESET_F3 As Integer = 18
    Public Const OPTION_CODER_PRESET_F4 As Integer = 19
    Public Const OPTION_CODER_PRESET_F5 As Integer = 20
    Public Const OPTION_CODER_TEISEIFUGOU As Integer = 21

    Public Const SET_RCV_BUFFER As Integer = 200
    ''' <summary>
    ''' Declared with upper bound SET_RCV_BUFFER, so each buffer has 201 elements, indexed 0 to 200.
    ''' </summary>
    Public StrHisMessageSecondBuffer(SET_RCV_BUFFER) As String   ' 200 buffer for history
    Public StrHisMessageCodeBuffer(SET_RCV_BUFFER) As String
    Public IntCountReceivedMsg As Integer
    Public IntCountReceivedMsg2 As Integer
    ''' <summary>
    ''' Filled on load from the SPEED setting via ConvCwSpeedToDotLength, e.g. speed 20 gives 300.
    ''' </summary>
    Public IntDot As Integer
    Public Const CW_SPACE As Integer = 3
    Public IntOptionSelectedCwLang As Integer                          ' selected CW language

    Public Const SETTING_SELECTED_EG As Integer = 0
    Public Const SETTING_SELECTED_JP As Integer = 1

    Private StrDotDash As String
    Private StrTeiseifugouDotDash As String
    Private BlInBracket As Boolean




    '   SAVE OPTIONS
    Public Sub PlSaveCoderOptions()
        Dim i As Integer
        ' Sized 0 to OPTIONS_CODER_MAX so the option constants can index it directly; element 0 is
        ' never filled.
        Dim arrStrLines(OPTIONS_CODER_MAX) As String

        ' port selected for A1A 自動 A1A 機能を使用するのポート
        StrCoderOptionA1aPort = DialogCoderOption.ComboBoxA1aCom.SelectedItem
        ' If neither radio button is checked the previous signal value is kept rather than
        ' cleared; the same holds for the F2A pair below.
        If (DialogCoderOption.RadioButtonA1aRts.Checked = True) Then
            StrCoderOptionA1aSignal = "RTS"
        ElseIf (DialogCoderOption.RadioButtonA1aDtr.Checked = True) Then
            StrCoderOptionA1aSignal = "DTR"
        End If
        StrCoderOptionF2aPort = DialogCoderOption.ComboBoxF2aCom.SelectedItem
        If (DialogCoderOption.RadioButtonF2aRts.Checked = True) Then
            StrCoderOptionF2aSignal = "RTS"
        ElseIf (DialogCoderOption.RadioButtonF2aDtr.Checked = True) Then
            StrCoderOptionF2aSignal = "DTR"
        End If

        ' An Indeterminate check state matches neither case and leaves BlCoderOptionSamePort
        ' unchanged.
        Select Case DialogCoderOption.CheckBoxSamePort.CheckState
            Case CheckState.Checked
                BlCoderOptionSamePort = True
            Case CheckState.Unchecked
                BlCoderOptionSamePort = False
        End Select

        ' NumericUpDown.Value is a Decimal and is narrowed to Integer on assignment.
        IntCoderOptionSpeed = frmMain.NumericUpDownSpeed.Value
        ' CInt needs numeric text in these boxes, because a blank or non-numeric entry raises an
        ' exception before anything is saved.
        IntCoderOptionSpeed01 = CInt(frmMain.TextBoxSpeed01.Text)
        IntCoderOptionSpeed02 = CInt(frmMain.TextBoxSpeed02.Text)
        IntCoderOptionSpeed03 = CInt(frmMain.TextBoxSpeed03.Text)
        IntCoderOptionSpeed04 = CInt(frmMain.TextBoxSpeed04.Text)

        ' Only the A1A mode is ever stored; when that button is unchecked the previous send mode
        ' is kept.
        If (frmMain.RadioButtonAutoA1A.Checked = True) Then StrCoderOptionSendMode = "A1A"
        ' Display size is checked in L, M, S order, so the first checked menu item wins; with none
        ' checked the old value stays.
        If (frmMain.文字大LToolStripMenuItem.CheckState = CheckState.Checked) Then
            StrCoderOptionDisplay = "L"
        ElseIf (frmMain.文字中MToolStripMenuItem.CheckState = CheckState.Checked) Then
            StrCoderOptionDisplay = "M"
        ElseIf (frmMain.文字小SToolStripMenuItem.CheckState = CheckState.Checked) Then
            StrCoderOptionDisplay = "S"
        End If

        ' IntCoderOptionToneFreq has no control read here, so the tone saved is whatever value was
        ' last loaded or set elsewhere.
        BlCoderOptionWithPtt = DialogCoderOption.CheckBoxAddPtt.Checked
        BlCoderOptionCheckBeforeTx = DialogCoderFunction.CheckBoxPrevCheck.Checked

        StrCoderPresetCwF1 = DialogCoderFunction.TextBoxF1.Text
        StrCoderPresetCwF2 = DialogCoderFunction.TextBoxF2.Text
        StrCoderPresetCwF3 = DialogCoderFunction.TextBoxF3.Text
        StrCoderPresetCwF4 = DialogCoderFunction.TextBoxF4.Text
        StrCoderPresetCwF5 = DialogCoderFunction.TextBoxF5.Text

        StrCoderOptionTeiseifugou = DialogCoderOption.TextBoxTeiseiFugou.Text


        '****
        '   Save coder options
        '****
        Try
            ' The old file is deleted first because every line below is appended; the empty Catch
            ' lets a missing file pass.
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & StrSaveCoderMainOptionsPath)
        Catch ex As Exception
        End Try
        ' Lines are produced strictly in index order 1 to 21, which is the order the loader relies
        ' on.
        For i = 1 To OPTIONS_CODER_MAX
            Select Case i
                Case OPTION_CODER_A1APORT
                    arrStrLines(i) = "A1APORT=" & StrCoderOptionA1aPort
                Case OPTION_CODER_A1ASIGNAL
                    arrStrLines(i) = "A1ASIGNAL=" & StrCoderOptionA1aSignal
                Case OPTION_CODER_F2APORT
                    arrStrLines(i) = "F2APORT=" & StrCoderOptionF2aPort
                Case OPTION_CODER_F2ASIGNAL
                    arrStrLines(i) = "F2ASIGNAL=" & StrCoderOptionF2aSignal
                Case OPTION_CODER_SAMEPORT
                    arrStrLines(i) = "SAMEPORT=" & BlCoderOptionSamePort
                Case OPTION_CODER_DISPLAY
                    arrStrLines(i) = "DISPLAY=" & StrCoderOptionDisplay
                Case OPTION_CODER_SPEED
                    arrStrLines(i) = "SPEED=" & IntCoderOptionSpeed
                Case OPTION_CODER_SPEED01
                    arrStrLines(i) = "SPEEDM01=" & IntCoderOptionSpeed01
                Case OPTION_CODER_SPEED02
                    arrStrLines(i) = "SPEEDM02=" & IntCoderOptionSpeed02
                Case OPTION_CODER_SPEED03
                    arrStrLines(i) = "SPEEDM03=" & IntCoderOptionSpeed03
                Case OPTION_CODER_SPEED04
                    arrStrLines(i) = "SPEEDM04=" & IntCoderOptionSpeed04
                Case OPTION_CODER_SENDMODE
                    arrStrLines(i) = "SENDMODE=" & StrCoderOptionSendMode
                Case OPTION_CODER_TONE
                    arrStrLines(i) = "TONE=" & IntCoderOptionToneFreq
                Case OPTION_CODER_WITH_PTT
                    arrStrLines(i) = "PTT=" & BlCoderOptionWithPtt
                Case OPTION_CODER_CHECK_BEFORE
                    arrStrLines(i) = "CHECK=" & BlCoderOptionCheckBeforeTx
                Case OPTION_CODER_PRESET_F1
                    arrStrLines(i) = "PRESETF1=" & StrCoderPresetCwF1
                Case OPTION_CODER_PRESET_F2
                    arrStrLines(i) = "PRESETF2=" & StrCoderPresetCwF2
                Case OPTION_CODER_PRESET_F3
                    arrStrLines(i) = "PRESETF3=" & StrCoderPresetCwF3
                Case OPTION_CODER_PRESET_F4
                    arrStrLines(i) = "PRESETF4=" & StrCoderPresetCwF4
                Case OPTION_CODER_PRESET_F5
                    arrStrLines(i) = "PRESETF5=" & StrCoderPresetCwF5
                Case OPTION_CODER_TEISEIFUGOU
                    arrStrLines(i) = "HH=" & StrCoderOptionTeiseifugou
            End Select
            ' Appends one line at a time with a CRLF terminator, opening and closing the file on
            ' each pass.
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & StrSaveCoderMainOptionsPath, arrStrLines(i) & vbCrLf, True)
        Next
    End Sub


    '  LOAD OPTIONS
    Public Sub PlLoadCoderOptions(ByVal bl1stboot As Boolean, _
                              ByVal intLoadingOption As Integer)
        'read options from ton2coder.ini and set them to the global variables and the option controls
        Dim i As Integer
        Dim arrStrLines() As String
        Dim arrStrLinesData() As String
        Dim intLenPos As Integer
        Dim exceptionFNFE As System.IO.FileNotFoundException

        '****
        '   load coder options from ini file
        '****
        Try
            ' Only a missing file is caught here; any other read error propagates to the caller.
            arrStrLines = System.IO.File.ReadAllLines(Application.StartupPath & StrSaveCoderMainOptionsPath)
        Catch exceptionFNFE
            ' A missing file is replaced by an empty one and loading stops, leaving the globals
            ' and controls at their current values.
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & StrSaveCoderMainOptionsPath, "", False)
            Exit Sub
        End Try
        ' Indexed like the option constants, 1 to OPTIONS_CODER_MAX, so line n of the file fills
        ' slot n.
        ReDim arrStrLinesData(OPTIONS_CODER_MAX)
        i = 1
        ' If the file has fewer than 21 lines, the options past its end are left untouched; an
        ' empty file skips the loop entirely.
        For Each strLine In arrStrLines
            arrStrLinesData(i) = strLine
            ' Only the first "=" splits the key from the value, so preset text containing "="
            ' survives. For example, "A1APORT=COM3" gives InStr 8 and Mid from 9 yields "COM3". A
            ' line with no "=" gives InStr 0, so Mid from 1 keeps the whole line.
            intLenPos = InStr(arrStrLinesData(i), "=")
            arrStrLinesData(i) = Mid(arrStrLinesData(i), intLenPos + 1)
            Select Case i
                Case OPTION_CODER_A1APORT
                    StrCoderOptionA1aPort = arrStrLinesData(i)
                    ' The global keeps the raw file text even when the combo box selection does
                    ' not change to match it.
                    DialogCoderOption.ComboBoxA1aCom.SelectedItem = StrCoderOptionA1aPort
                Case OPTION_CODER_A1ASIGNAL
                    StrCoderOptionA1aSignal = arrStrLinesData(i)
                    Select Case StrCoderOptionA1aSignal
                        Case "RTS"
                            DialogCoderOption.RadioButtonA1aRts.Checked = True
                        Case "DTR"
                            DialogCoderOption.RadioButtonA1aDtr.Checked = True
                    End Select
                Case OPTION_CODER_F2APORT
                    StrCoderOptionF2aPort = arrStrLinesData(i)
                    DialogCoderOption.ComboBoxF2aCom.SelectedItem = StrCoderOptionF2aPort
                Case OPTION_CODER_F2ASIGNAL
                    StrCoderOptionF2aSignal = arrStrLinesData(i)
                    Select Case StrCoderOptionF2aSignal
                        Case "RTS"
                            DialogCoderOption.RadioButtonF2aRts.Checked = True
                        Case "DTR"
                            DialogCoderOption.RadioButtonF2aDtr.Checked = True
                    End Select
                Case OPTION_CODER_SAMEPORT
                    ' The stored "True" or "False" text is converted implicitly; any other text
                    ' raises a conversion error.
                    BlCoderOptionSamePort = arrStrLinesData(i)
                    DialogCoderOption.CheckBoxSamePort.Checked = BlCoderOptionSamePort
                Case OPTION_CODER_DISPLAY
                    StrCoderOptionDisplay = arrStrLinesData(i)
                    Select Case StrCoderOptionDisplay
                        Case "L"
                            frmMain.文字大LToolStripMenuItem.Checked = True
                        Case "M"
                            frmMain.文字中MToolStripMenuItem.Checked = True
                        Case "S"
                            frmMain.文字小SToolStripMenuItem.Checked = True
                    End Select
                Case OPTION_CODER_SPEED
                    ' The text is converted implicitly to Integer and then passed back as a string
                    ' to the dot-length conversion.
                    IntCoderOptionSpeed = arrStrLinesData(i)
                    IntDot = ConvCwSpeedToDotLength(IntCoderOptionSpeed)

                Case OPTION_CODER_SPEED01
                    IntCoderOptionSpeed01 = arrStrLinesData(i)
                    frmMain.TextBoxSpeed01.Text = IntCoderOptionSpeed01
                Case OPTION_CODER_SPEED02
                    IntCoderOptionSpeed02 = arrStrLinesData(i)
                    frmMain.TextBoxSpeed02.Text = IntCoderOptionSpeed02
                Case OPTION_CODER_SPEED03
                    IntCoderOptionSpeed03 = arrStrLinesData(i)
                    frmMain.TextBoxSpeed03.Text = IntCoderOptionSpeed03
                Case OPTION_CODER_SPEED04
                    IntCoderOptionSpeed04 = arrStrLinesData(i)
                    frmMain.TextBoxSpeed04.Text = IntCoderOptionSpeed04
                    ' The main speed control is set here, at the SPEED04 line, using the SPEED
                    ' value read earlier at position 7; the value must fall within the control's
                    ' Minimum to Maximum range or NumericUpDown raises an exception.
                    frmMain.NumericUpDownSpeed.Value = IntCoderOptionSpeed

                Case OPTION_CODER_SENDMODE
                    StrCoderOptionSendMode = arrStrLinesData(i)
                    Select Case StrCoderOptionSendMode
                        Case "A1A"
                            frmMain.RadioButtonAutoA1A.Checked = True
                    End Select
                Case OPTION_CODER_TONE
                    ' The tone frequency is only stored in the global and has no control to
                    ' update.
                    IntCoderOptionToneFreq = arrStrLinesData(i)
                Case OPTION_CODER_WITH_PTT
                    BlCoderOptionWithPtt = arrStrLinesData(i)
                    DialogCoderOption.CheckBoxAddPtt.Checked = BlCoderOptionWithPtt
                Case OPTION_CODER_CHECK_BEFORE
                    BlCoderOptionCheckBeforeTx = arrStrLinesData(i)
                    DialogCoderFunction.CheckBoxPrevCheck.Checked = BlCoderOptionCheckBeforeTx
                Case OPTION_CODER_PRESET_F1
                    StrCoderPresetCwF1 = arrStrLinesData(i)
                    DialogCoderFunction.TextBoxF1.Text = StrCoderPresetCwF1
                Case OPTION_CODER_PRESET_F2
                    StrCoderPresetCwF2 = arrStrLinesData(i)
                    DialogCoderFunction.TextBoxF2.Text = StrCoderPresetCwF2
                Case OPTION_CODER_PRESET_F3
                    StrCoderPresetCwF3 = arrStrLinesData(i)
                    DialogCoderFunction.TextBoxF3.Text = StrCoderPresetCwF3
                Case OPTION_CODER_PRESET_F4
                    StrCoderPresetCwF4 = arrStrLinesData(i)
                    DialogCoderFunction.TextBoxF4.Text = StrCoderPresetCwF4
                Case OPTION_CODER_PRESET_F5
                    StrCoderPresetCwF5 = arrStrLinesData(i)
                    DialogCoderFunction.TextBoxF5.Text = StrCoderPresetCwF5
                Case OPTION_CODER_TEISEIFUGOU
                    StrCoderOptionTeiseifugou = arrStrLinesData(i)
                    DialogCoderOption.TextBoxTeiseiFugou.Text = StrCoderOptionTeiseifugou
            End Select
            i = i + 1
            ' Stops after the 21st line, so any extra lines in the file are ignored.
            If (i = OPTIONS_CODER_MAX + 1) Then Exit Sub
        Next
    End Sub

    ''' <summary>
    ''' The return type is undeclared, so the Integer result is returned as Object.
    ''' </summary>
    Public Function ConvCwSpeedToDotLength(ByVal strSpeed As String)
        Dim sngDot As Single
        Dim sngLength As Single
        Dim intLength As Integer
        Dim intSpeed As Integer

        ' A non-numeric or zero speed leaves intSpeed at 0. 1000/0 is then infinite and cannot fit
        ' an Integer, so with Resume Next the function returns 0.
        On Error Resume Next

        intSpeed = CInt(strSpeed)
        ' The three steps below reduce to speed/6. The final division then yields 6000/speed
        ' milliseconds: speed 20 gives 4, then 200, then 3.333, and 1000/3.333 = 300.
        sngDot = intSpeed / 5#
        sngLength = sngDot * 50
        sngLength = sngLength / 60
        ' Assigning the Double quotient to an Integer rounds it; for example, speed 7 gives
        ' 857.14, which becomes 857.
        intLength = 1000 / sngLength
        Return intLength
    End Function


End Module
