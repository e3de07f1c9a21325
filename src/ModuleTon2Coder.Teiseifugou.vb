Partial Module ModuleTon2Coder

    ''' <summary>
    ''' Builds the code for str in LastStatusText and returns it. A dot is ".", a dash is "/", "+"
    ''' ends each character and a space marks a word gap. Characters with no Case add nothing. Latin
    ''' letters map to the same codes as the kana that share their Case.
    ''' </summary>
    Public Function PlLetterToDotDashMakeTeiseifugou(ByVal str As String, ByVal blWabun As Boolean) As String
        Dim num, i As Integer
        Dim ch, str2 As String
        Dim ichiji As Integer

        ' LastStatusText and IsInitialized are module state, so both are cleared for each call,
        ' and a run opened by "[" in an earlier call and never closed does not stay open for this one.
        LastStatusText = ""
        IsInitialized = False
        num = Len(str)
        ' Mid is 1-based, so i runs from 1 to Len(str). An empty str skips the loop and returns
        ' "".
        For i = 1 To num
            ch = Mid(str, i, 1)
            Select Case ch
                ' Full-width and half-width letters, upper and lower case, and small kana share
                ' the code of their base character.
                Case "A", "a", "Ａ", "ａ", "い", "ぃ", "イ", "ィ", "ｲ", "ｨ"
                    LastStatusText += "./+"
                Case "B", "b", "Ｂ", "ｂ", "は", "ハ", "ﾊ"
                    LastStatusText += "/...+"
                Case "C", "c", "Ｃ", "ｃ", "に", "ニ", "ﾆ"
                    LastStatusText += "/./.+"
                Case "D", "d", "Ｄ", "ｄ", "ほ", "ホ", "ﾎ"
                    LastStatusText += "/..+"
                Case "E", "e", "Ｅ", "ｅ", "へ", "ヘ"
                    LastStatusText += ".+"
                Case "F", "f", "Ｆ", "ｆ", "ち", "チ"
                    LastStatusText += "../.+"
                Case "G", "g", "Ｇ", "ｇ", "り", "リ", "ﾘ"
                    LastStatusText += "//.+"
                Case "H", "h", "Ｈ", "ｈ", "ぬ", "ヌ", "ﾇ"
                    LastStatusText += "....+"
                ' A lone half-width dakuten ﾞ is sent as its own character, "..+". Voiced kana
                ' below emit that same code after the base character.
                Case "I", "i", "Ｉ", "ｉ", "ﾞ"
                    LastStatusText += "..+"
                Case "J", "j", "Ｊ", "ｊ", "を", "ヲ", "ｦ"
                    LastStatusText += ".///+"
                Case "K", "k", "Ｋ", "ｋ", "わ", "ワ", "ﾜ"
                    LastStatusText += "/./+"
                Case "L", "l", "Ｌ", "ｌ", "か", "カ"
                    LastStatusText += "./..+"
                Case "M", "m", "Ｍ", "ｍ", "よ", "ょ", "ヨ", "ョ", "ﾖ", "ｮ"
                    LastStatusText += "//+"
                Case "N", "n", "Ｎ", "ｎ", "た", "タ"
                    LastStatusText += "/.+"
                Case "O", "o", "Ｏ", "ｏ", "れ", "レ", "ﾚ"
                    LastStatusText += "///+"
                Case "P", "p", "Ｐ", "ｐ", "つ", "っ", "ツ", "ッ"
                    LastStatusText += ".//.+"
                Case "Q", "q", "Ｑ", "ｑ", "ね", "ネ", "ﾈ"
                    LastStatusText += "//./+"
                Case "R", "r", "Ｒ", "ｒ", "な", "ナ", "ﾅ"
                    LastStatusText += "./.+"
                Case "S", "s", "Ｓ", "ｓ", "ら", "ラ", "ﾗ"
                    LastStatusText += "...+"
                Case "T", "t", "Ｔ", "ｔ", "む", "ム", "ﾑ"
                    LastStatusText += "/+"
                Case "U", "u", "Ｕ", "ｕ", "う", "ぅ", "ウ", "ゥ", "ｳ", "ｩ"
                    LastStatusText += "../+"
                Case "V", "v", "Ｖ", "ｖ", "く", "ク"
                    LastStatusText += ".../+"
                Case "W", "w", "Ｗ", "ｗ", "や", "ゃ", "ヤ", "ャ", "ﾔ", "ｬ"
                    LastStatusText += ".//+"
                Case "X", "x", "Ｘ", "ｘ", "ま", "マ", "ﾏ"
                    LastStatusText += "/../+"
                Case "Y", "y", "Ｙ", "ｙ", "け", "ケ", "ｹ"
                    LastStatusText += "/.//+"
                Case "Z", "z", "Ｚ", "ｚ", "ふ", "フ"
                    LastStatusText += "//..+"
                ' Kanji numerals encode the same as digits. For example, "一" and "1" both give
                ' ".////+".
                Case "１", "1", "一"
                    LastStatusText += ".////+"
                Case "２", "2", "二"
                    LastStatusText += "..///+"
                Case "３", "3", "三"
                    LastStatusText += "...//+"
                Case "４", "4", "四"
                    LastStatusText += "..../+"
                Case "５", "5", "五"
                    LastStatusText += ".....+"
                Case "６", "6", "六"
                    LastStatusText += "/....+"
                Case "７", "7", "七"
                    LastStatusText += "//...+"
                Case "８", "8", "八"
                    LastStatusText += "///..+"
                Case "９", "9", "九"
                    LastStatusText += "////.+"
                Case "０", "0", "〇"
                    LastStatusText += "/////+"
                Case ".", "、"
                    LastStatusText += "./././+" '符号
                Case ","
                    LastStatusText += "//..//+" '符号
                Case "?", "？"
                    LastStatusText += "..//..+" '符号
                Case "／", "/", "も", "モ", "ﾓ"
                    LastStatusText += "/../.+" '記号
                ' blWabun picks the Japanese code. Without it, ")" gives "/.//./+", which is the
                ' code "(" gets with blWabun.
                Case "(", "（"
                    If blWabun = True Then '和文ならば
                        LastStatusText += "/.//./+" '符号
                    Else
                        LastStatusText += "/.//.+" '符号
                    End If
                ' With blWabun, ")" gives "./../.+", the same code as the double quote below.
                Case ")", "）"
                    If blWabun = True Then '和文ならば
                        LastStatusText += "./../.+" '符号
                    Else
                        LastStatusText += "/.//./+" '符号
                    End If
                ' Without blWabun, "=" gives "/.../+", the same as め. With it, "=" gives
                ' "/..///+", the same as 「.
                Case "=", "＝"
                    If blWabun = True Then
                        LastStatusText += "/..///+" '記号
                    Else
                        LastStatusText += "/.../+" '記号
                    End If
                Case "め", "メ", "ﾒ"
                    LastStatusText += "/.../+" '記号
                Case "+", "＋", "ん", "ン", "ﾝ"
                    LastStatusText += "././.+" '記号
                Case "－", "-"
                    LastStatusText += "/..../+" '記号
                Case "’", "'"
                    LastStatusText += ".////.+" '記号
                Case """"
                    LastStatusText += "./../.+" '記号
                ' 訂 sends the correction sign of eight dots.
                Case "訂"
                    LastStatusText += "........+" '訂正符号
                Case "@"
                    LastStatusText += ".//./.+" '記号
                Case "あ", "ぁ", "ア", "ァ", "ｱ", "ｧ"
                    LastStatusText += "//.//+"
                Case "え", "ぇ", "エ", "ェ", "ｴ", "ｪ"
                    LastStatusText += "/.///+"
                Case "お", "ぉ", "オ", "ォ", "ｵ", "ｫ"
                    LastStatusText += "./...+"
                Case "き", "キ"
                    LastStatusText += "/./..+"
                Case "こ", "コ"
                    LastStatusText += "////+"
                Case "さ", "サ"
                    LastStatusText += "/././+"
                Case "し", "シ"
                    LastStatusText += "//./.+"
                Case "す", "ス"
                    LastStatusText += "///./+"
                Case "せ", "セ"
                    LastStatusText += ".///.+"
                Case "そ", "ソ"
                    LastStatusText += "///.+"
                Case "て", "テ"
                    LastStatusText += "././/+"
                Case "と", "ト"
                    LastStatusText += "../..+"
                Case "の", "ノ", "ﾉ"
                    LastStatusText += "..//+"
                Case "ひ", "ヒ"
                    LastStatusText += "//../+"
                Case "み", "ミ", "ﾐ"
                    LastStatusText += ".././+"
                Case "ゐ", "ヰ"
                    LastStatusText += "./../+"
                Case "ゆ", "ゅ", "ユ", "ュ", "ﾕ", "ｭ"
                    LastStatusText += "/..//+"
                Case "ゑ", "ヱ"
                    LastStatusText += ".//..+"
                Case "ろ", "ロ", "ﾛ"
                    LastStatusText += "././+"
                Case "」", "｣"
                    LastStatusText += "././..+"
                ' Full-width voiced kana emit the base code and then the dakuten code "..+". For
                ' example, が gives "./..+..+". A half-width base emits only its own code, and the
                ' dakuten is added only when the next character is ﾞ.
                Case "が", "ガ", "ｶ"
                    If ch = "ｶ" Then
                        ' Mid returns "" when i + 1 is past the end of str, so a half-width kana
                        ' at the end of str is encoded without its dakuten and does not fail.
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "./..+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            ' Moving i forward inside the For loop skips the ﾞ, so it is not also
                            ' encoded by the "I" case. "ｶﾞ" uses two input characters and gives
                            ' the same "./..+..+" as が.
                            i += 1
                        End If
                    Else
                        LastStatusText += "./..+..+"
                    End If
                Case "ぎ", "ギ", "ｷ"
                    If ch = "ｷ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "/./..+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "/./..+..+"
                    End If
                Case "ぐ", "グ", "ｸ"
                    If ch = "ｸ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += ".../+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += ".../+..+"
                    End If
                Case "げ", "ゲ"
                    If ch = "ｹ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "/.//+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "/.//+..+"
                    End If
                Case "ご", "ゴ", "ｺ"
                    If ch = "ｺ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "////+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "////+..+"
                    End If
                Case "ざ", "ザ", "ｻ"
                    If ch = "ｻ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "/././+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "/././+..+"
                    End If
                Case "じ", "ジ", "ｼ"
                    If ch = "ｼ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "//./.+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "//./.+..+"
                    End If
                Case "ず", "ズ", "ｽ"
                    If ch = "ｽ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "///./+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "///./+..+"
                    End If
                Case "ぜ", "ゼ", "ｾ"
                    If ch = "ｾ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += ".///.+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += ".///.+..+"
                    End If
                Case "ぞ", "ゾ", "ｿ"
                    If ch = "ｿ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "///.+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "///.+..+"
                    End If
                Case "だ", "ダ", "ﾀ"
                    If ch = "ﾀ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "/.+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "/.+..+"
                    End If
                Case "ぢ", "ヂ", "ﾁ"
                    If ch = "ﾁ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "../.+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "../.+..+"
                    End If
                ' A half-width small ｯ is treated like ﾂ and can also take a following ﾞ.
                Case "づ", "ヅ", "ﾂ", "ｯ"
                    If ch = "ﾂ" Or ch = "ｯ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += ".//.+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += ".//.+..+"
                    End If
                Case "で", "デ", "ﾃ"
                    If ch = "ﾃ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "././/+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "././/+..+"
                    End If
                Case "ど", "ド", "ﾄ"
                    If ch = "ﾄ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "../..+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "../..+..+"
                    End If
                Case "ば", "バ"
                    If ch = "ﾊ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "/...+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "/...+..+"
                    End If
                Case "び", "ビ", "ﾋ"
                    If ch = "ﾋ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "//../+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "//../+..+"
                    End If
                Case "ぶ", "ブ", "ﾌ"
                    If ch = "ﾌ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "//..+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "//..+..+"
                    End If
                Case "べ", "ベ", "ﾍ"
                    If ch = "ﾍ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += ".+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += ".+..+"
                    End If
                Case "ぼ", "ボ"
                    If ch = "ﾎ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "/..+"
                        If str2 = "ﾞ" Then
                            LastStatusText += "..+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "/..+..+"
                    End If
                ' Semi-voiced kana emit the base code and then the handakuten code "..//.+". For
                ' example, ぱ gives "/...+..//.+".
                Case "ぱ", "パ"
                    If ch = "ﾊ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "/...+"
                        If str2 = "ﾟ" Then
                            LastStatusText += "..//.+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "/...+..//.+"
                    End If
                Case "ぴ", "ピ"
                    If ch = "ﾋ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "//../+"
                        If str2 = "ﾟ" Then
                            LastStatusText += "..//.+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "//../+..//.+"
                    End If
                Case "ぷ", "プ"
                    If ch = "ﾌ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "//..+"
                        If str2 = "ﾟ" Then
                            LastStatusText += "..//.+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "//..+..//.+"
                    End If
                Case "ぺ", "ペ"
                    If ch = "ﾍ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += ".+"
                        If str2 = "ﾟ" Then
                            LastStatusText += "..//.+"
                            i += 1
                        End If
                    Else
                        LastStatusText += ".+..//.+"
                    End If
                Case "ぽ", "ポ"
                    If ch = "ﾎ" Then
                        str2 = Mid(str, i + 1, 1)
                        LastStatusText += "/..+"
                        If str2 = "ﾟ" Then
                            LastStatusText += "..//.+"
                            i += 1
                        End If
                    Else
                        LastStatusText += "/..+..//.+"
                    End If
                ' A half-width kana is followed by ﾟ for its semi-voiced mark, so "ﾊﾟ" gives the
                ' same "/...+..//.+" as パ.
                Case "ﾟ"
                    LastStatusText += "..//.+"
                ' A space, full-width or not, adds only " " with no "+", so it is the word gap
                ' between characters.
                Case " ", "　"
                    LastStatusText += " " '空白
                Case "「"
                    LastStatusText += "/..///+" '記号
                Case "。"
                    LastStatusText += ".../.+" '記号
                ' "[" opens a run. From here on, each pass of the loop but one for a character with
                ' no Case removes the last character of the output, including during this pass. That also drops the "+" after the
                ' character just before "[", so that character joins the run too.
                Case "["
                    IsInitialized = True
                Case "る", "ル", "ﾙ"
                    LastStatusText += "/.//.+" '記号
                Case "ー", "ｰ"
                    LastStatusText += ".//./+" '記号
                ' "]" closes the run before the trim check, so this "+" is kept and ends the
                ' joined run. For example, "[SOS]" gives "...///...+".
                Case "]"
                    IsInitialized = False
                    LastStatusText += "+"
                ' A character with no Case adds nothing, so it skips the trim, which would remove a
                ' character that an earlier input produced.
                Case Else
                    Continue For
            End Select
            ' During a run, the trim runs after every other input character, spaces included.
            If IsInitialized = True Then
                Try
                    ichiji = Len(LastStatusText)
                    ' The length check keeps Left from being called with -1 when the output is
                    ' still empty, for example when str starts with "[".
                    If ichiji >= 1 Then LastStatusText = Left(LastStatusText, ichiji - 1) 'ラストの余分な高なしを削除
                Catch ex As Exception
                End Try
            End If
        Next i
        ' The returned string is the same value left in LastStatusText.
        Return LastStatusText
    End Function
End Module
