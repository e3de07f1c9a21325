Partial Module ModuleTon2Coder
    ''' <summary>
    ''' 平文をモールス符号（短点は「.」、長点は「/」、文字区切りは「+」）に変換する関数
    ''' </summary>
    ''' <param name="str">普通の平文（仮名は半角）</param>
    ''' <param name="blWabun">和文の場合True（括弧の符号が和文用になる）</param>
    ''' <returns>変換後の符号文字列</returns>
    Public Function PlLetterToDotDash(str As String, blWabun As Boolean) As String
        Dim i As Integer, c As Integer
        Dim s As String

        ' StatusText is module-level and serves as both the work buffer and the return value. It
        ' is cleared first so that output from the previous call does not lead this result.
        StatusText = ""
        ' Len gives 0 for Nothing or "", so such input returns "".
        c = Len(str)
        ' c is taken once before the loop starts. The Cases that advance i inside the body rely on
        ' Next continuing from the changed value.
        For i = 1 To c
            s = Mid(str, i, 1)
            ' Select Case runs only the first Case that matches. A character listed in more than
            ' one Case gets the code of the earlier one, so moving a character between Cases
            ' changes its output.
            Select Case s
                ' Each Case covers ASCII upper and lower case, full-width Latin and the kana that
                ' share the code. Small kana take the same code as their normal size.
                Case "A", "a", "Ａ", "ａ", "い", "ぃ", "イ", "ィ", "ｲ", "ｨ" : StatusText = StatusText + "./+"
                Case "B", "b", "Ｂ", "ｂ", "は", "ハ", "ﾊ" : StatusText = StatusText + "/...+"
                Case "C", "c", "Ｃ", "ｃ", "に", "ニ", "ﾆ" : StatusText = StatusText + "/./.+"
                Case "D", "d", "Ｄ", "ｄ", "ほ", "ホ", "ﾎ" : StatusText = StatusText + "/..+"
                Case "E", "e", "Ｅ", "ｅ", "へ", "ヘ" : StatusText = StatusText + ".+"
                Case "F", "f", "Ｆ", "ｆ", "ち", "チ" : StatusText = StatusText + "../.+"
                Case "G", "g", "Ｇ", "ｇ", "り", "リ", "ﾘ" : StatusText = StatusText + "//.+"
                Case "H", "h", "Ｈ", "ｈ", "ぬ", "ヌ", "ﾇ" : StatusText = StatusText + "....+"
                ' A lone ﾞ not taken by a half-width kana Case is sent as the voiced-mark code
                ' "..+", which is the same as I.
                Case "I", "i", "Ｉ", "ｉ", "ﾞ" : StatusText = StatusText + "..+"
                Case "J", "j", "Ｊ", "ｊ", "を", "ヲ", "ｦ" : StatusText = StatusText + ".///+"
                Case "K", "k", "Ｋ", "ｋ", "わ", "ワ", "ﾜ" : StatusText = StatusText + "/./+"
                Case "L", "l", "Ｌ", "ｌ", "か", "カ" : StatusText = StatusText + "./..+"
                Case "M", "m", "Ｍ", "ｍ", "よ", "ょ", "ヨ", "ョ", "ﾖ", "ｮ" : StatusText = StatusText + "//+"
                Case "N", "n", "Ｎ", "ｎ", "た", "タ" : StatusText = StatusText + "/.+"
                Case "O", "o", "Ｏ", "ｏ", "れ", "レ", "ﾚ" : StatusText = StatusText + "///+"
                Case "P", "p", "Ｐ", "ｐ", "つ", "っ", "ツ", "ッ" : StatusText = StatusText + ".//.+"
                Case "Q", "q", "Ｑ", "ｑ", "ね", "ネ", "ﾈ" : StatusText = StatusText + "//./+"
                Case "R", "r", "Ｒ", "ｒ", "な", "ナ", "ﾅ" : StatusText = StatusText + "./.+"
                Case "S", "s", "Ｓ", "ｓ", "ら", "ラ", "ﾗ" : StatusText = StatusText + "...+"
                Case "T", "t", "Ｔ", "ｔ", "む", "ム", "ﾑ" : StatusText = StatusText + "/+"
                Case "U", "u", "Ｕ", "ｕ", "う", "ぅ", "ウ", "ゥ", "ｳ", "ｩ" : StatusText = StatusText + "../+"
                Case "V", "v", "Ｖ", "ｖ", "く", "ク" : StatusText = StatusText + ".../+"
                Case "W", "w", "Ｗ", "ｗ", "や", "ゃ", "ヤ", "ャ", "ﾔ", "ｬ" : StatusText = StatusText + ".//+"
                Case "X", "x", "Ｘ", "ｘ", "ま", "マ", "ﾏ" : StatusText = StatusText + "/../+"
                Case "Y", "y", "Ｙ", "ｙ", "け", "ケ", "ｹ" : StatusText = StatusText + "/.//+"
                Case "Z", "z", "Ｚ", "ｚ", "ふ", "フ" : StatusText = StatusText + "//..+"
                ' Kanji numerals are sent as the matching digit.
                Case "1", "１", "一" : StatusText = StatusText + ".////+"
                Case "2", "２", "二" : StatusText = StatusText + "..///+"
                Case "3", "３", "三" : StatusText = StatusText + "...//+"
                Case "4", "４", "四" : StatusText = StatusText + "..../+"
                Case "5", "５", "五" : StatusText = StatusText + ".....+"
                Case "6", "６", "六" : StatusText = StatusText + "/....+"
                Case "7", "７", "七" : StatusText = StatusText + "//...+"
                Case "8", "８", "八" : StatusText = StatusText + "///..+"
                Case "9", "９", "九" : StatusText = StatusText + "////.+"
                Case "0", "０", "〇" : StatusText = StatusText + "/////+"
                ' The Japanese comma shares the code of the period.
                Case ".", "、" : StatusText = StatusText + "./././+"
                Case "," : StatusText = StatusText + "//..//+"
                Case "?", "？" : StatusText = StatusText + "..//..+"
                Case "/", "／", "も", "モ", "ﾓ" : StatusText = StatusText + "/../.+"
                ' Parentheses are the only characters whose code depends on blWabun. International
                ' "(" is "/.//." and ")" is "/.//./". Wabun uses "/.//./" and "./../." for them.
                Case "(", "（" : If blWabun = True Then StatusText = StatusText + "/.//./+" Else StatusText = StatusText + "/.//.+"
                Case ")", "）" : If blWabun = True Then StatusText = StatusText + "./../.+" Else StatusText = StatusText + "/.//./+"
                Case "=", "＝" : StatusText = StatusText + "/.../+"
                ' め shares the code of "=" above.
                Case "め", "メ", "ﾒ" : StatusText = StatusText + "/.../+"
                ' ん shares the code of "+".
                Case "+", "＋", "ん", "ン", "ﾝ" : StatusText = StatusText + "././.+"
                Case "-", "－" : StatusText = StatusText + "/..../+"
                Case "'", "’" : StatusText = StatusText + ".////.+"
                Case """" : StatusText = StatusText + "./../.+"
                ' 訂 stands for the correction sign. The "[HH]" option is sent directly as eight
                ' dots; any other option value is passed to PlLetterToDotDashMakeTeiseifugou.
                Case "訂" : Select Case StrCoderOptionTeiseifugou '訂正符号オプション
                                Case "[HH]" : StatusText = StatusText + "........+"
                                Case Else : StatusText = StatusText + PlLetterToDotDashMakeTeiseifugou(StrCoderOptionTeiseifugou, False)
                            End Select
                Case "@" : StatusText = StatusText + ".//./.+"
                Case "あ", "ぁ", "ア", "ァ", "ｱ", "ｧ" : StatusText = StatusText + "//.//+"
                Case "え", "ぇ", "エ", "ェ", "ｴ", "ｪ" : StatusText = StatusText + "/.///+"
                Case "お", "ぉ", "オ", "ォ", "ｵ", "ｫ" : StatusText = StatusText + "./...+"
                Case "き", "キ" : StatusText = StatusText + "/./..+"
                Case "こ", "コ" : StatusText = StatusText + "////+"
                Case "さ", "サ" : StatusText = StatusText + "/././+"
                Case "し", "シ" : StatusText = StatusText + "//./.+"
                Case "す", "ス" : StatusText = StatusText + "///./+"
                Case "せ", "セ" : StatusText = StatusText + ".///.+"
                Case "そ", "ソ" : StatusText = StatusText + "///.+"
                Case "て", "テ" : StatusText = StatusText + "././/+"
                Case "と", "ト" : StatusText = StatusText + "../..+"
                Case "の", "ノ", "ﾉ" : StatusText = StatusText + "..//+"
                Case "ひ", "ヒ" : StatusText = StatusText + "//../+"
                Case "み", "ミ", "ﾐ" : StatusText = StatusText + ".././+"
                Case "ゐ", "ヰ" : StatusText = StatusText + "./../+"
                Case "ゆ", "ゅ", "ユ", "ュ", "ﾕ", "ｭ" : StatusText = StatusText + "/..//+"
                Case "ゑ", "ヱ" : StatusText = StatusText + ".//..+"
                Case "ろ", "ロ", "ﾛ" : StatusText = StatusText + "././+"
                Case "」", "｣" : StatusText = StatusText + "././..+"
                ' A half-width kana carries its voiced mark as a separate ﾞ after it. The next
                ' character is checked, and if it is ﾞ it is sent as the voiced-mark code "..+"
                ' and skipped. Example: "ｶﾞ" gives "./..+..+" and advances i by 2, the same output
                ' as full-width "ガ".
                Case "が", "ガ", "ｶ" : If s = "ｶ" Then
                        ' Mid returns "" when i + 1 is past the end, so a half-width kana at the
                        ' end of the input sends only its base code.
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "./..+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        ' A full-width voiced kana is sent as its plain kana followed by the
                        ' voiced-mark code "..+".
                        StatusText = StatusText + "./..+..+"
                    End If
                Case "ぎ", "ギ", "ｷ" : If s = "ｷ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "/./..+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "/./..+..+"
                    End If
                Case "ぐ", "グ", "ｸ" : If s = "ｸ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + ".../+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + ".../+..+"
                    End If
                Case "げ", "ゲ", "ｹ" : If s = "ｹ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "/.//+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "/.//+..+"
                    End If
                Case "ご", "ゴ", "ｺ" : If s = "ｺ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "////+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "////+..+"
                    End If
                Case "ざ", "ザ", "ｻ" : If s = "ｻ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "/././+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "/././+..+"
                    End If
                Case "じ", "ジ", "ｼ" : If s = "ｼ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "//./.+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "//./.+..+"
                    End If
                Case "ず", "ズ", "ｽ" : If s = "ｽ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "///./+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "///./+..+"
                    End If
                Case "ぜ", "ゼ", "ｾ" : If s = "ｾ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + ".///.+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + ".///.+..+"
                    End If
                Case "ぞ", "ゾ", "ｿ" : If s = "ｿ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "///.+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "///.+..+"
                    End If
                Case "だ", "ダ", "ﾀ" : If s = "ﾀ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "/.+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "/.+..+"
                    End If
                Case "ぢ", "ヂ", "ﾁ" : If s = "ﾁ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "../.+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "../.+..+"
                    End If
                ' Half-width small ｯ is handled like ﾂ, including a following ﾞ.
                Case "づ", "ヅ", "ﾂ", "ｯ" : If s = "ﾂ" Or s = "ｯ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + ".//.+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + ".//.+..+"
                    End If
                Case "で", "デ", "ﾃ" : If s = "ﾃ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "././/+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "././/+..+"
                    End If
                Case "ど", "ド", "ﾄ" : If s = "ﾄ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "../..+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "../..+..+"
                    End If
                Case "ば", "バ", "ﾊ" : If s = "ﾊ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "/...+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "/...+..+"
                    End If
                Case "び", "ビ", "ﾋ" : If s = "ﾋ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "//../+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "//../+..+"
                    End If
                Case "ぶ", "ブ", "ﾌ" : If s = "ﾌ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "//..+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "//..+..+"
                    End If
                Case "べ", "ベ", "ﾍ" : If s = "ﾍ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + ".+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + ".+..+"
                    End If
                Case "ぼ", "ボ", "ﾎ" : If s = "ﾎ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "/..+"
                        If s = "ﾞ" Then : StatusText = StatusText + "..+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "/..+..+"
                    End If
                Case "ぱ", "パ", "ﾊ" : If s = "ﾊ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "/...+"
                        If s = "ﾟ" Then : StatusText = StatusText + "..//.+" : i = i + 1 : End If
                    Else
                        ' A semi-voiced kana is sent as its plain kana followed by the
                        ' semi-voiced-mark code "..//.+".
                        StatusText = StatusText + "/...+..//.+"
                    End If
                Case "ぴ", "ピ", "ﾋ" : If s = "ﾋ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "//../+"
                        If s = "ﾟ" Then : StatusText = StatusText + "..//.+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "//../+..//.+"
                    End If
                Case "ぷ", "プ", "ﾌ" : If s = "ﾌ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "//..+"
                        If s = "ﾟ" Then : StatusText = StatusText + "..//.+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "//..+..//.+"
                    End If
                Case "ぺ", "ペ", "ﾍ" : If s = "ﾍ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + ".+"
                        If s = "ﾟ" Then : StatusText = StatusText + "..//.+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + ".+..//.+"
                    End If
                Case "ぽ", "ポ", "ﾎ" : If s = "ﾎ" Then
                        s = Mid(str, i + 1, 1)
                        StatusText = StatusText + "/..+"
                        If s = "ﾟ" Then : StatusText = StatusText + "..//.+" : i = i + 1 : End If
                    Else
                        StatusText = StatusText + "/..+..//.+"
                    End If
                ' A half-width kana is followed by ﾟ for its semi-voiced mark, sent as the
                ' semi-voiced-mark code, so "ﾊﾟ" gives the same "/...+..//.+" as full-width "パ".
                Case "ﾟ" : StatusText = StatusText + "..//.+"
                ' A full- or half-width space becomes a bare space with no "+", marking a word gap
                ' rather than a character.
                Case " ", "　" : StatusText = StatusText + " "
                Case "。" : StatusText = StatusText + ".../.+"
                ' Prosigns are written as bracketed tokens such as "[BK]" or "「ホレ」". i = i + 3
                ' (4 for "[HEE]") plus the loop's own step moves past the whole token. If nothing
                ' matches, "[" sends nothing, "「" sends its own code, and the characters after it
                ' are converted one by one.
                Case "[", "「" : s = Mid(str, i, 4)
                    Select Case s
                        Case "「ほれ」", "「ホレ」", "[ﾎﾚ]" : StatusText = StatusText + "/..///+" : i = i + 3
                        Case "「らた」", "「ラタ」", "[ﾗﾀ]" : StatusText = StatusText + ".../.+" : i = i + 3
                        Case "[VA]" : StatusText = StatusText + "..././+" : i = i + 3
                        Case "[BK]" : StatusText = StatusText + "/..././+" : i = i + 3
                        Case "[KN]" : StatusText = StatusText + "/.//.+" : i = i + 3
                        Case "[AS]" : StatusText = StatusText + "./...+" : i = i + 3
                        Case "[HEE" : If Mid(str, i + 4, 1) = "]" Then StatusText = StatusText + ".... . .+" : i = i + 4
                        Case Else : If Left(s, 1) = "「" Then StatusText = StatusText + "/..///+"
                    End Select
                ' る shares the code of the international "(".
                Case "る", "ル", "ﾙ" : StatusText = StatusText + "/.//.+"
                Case "ー", "ｰ" : StatusText = StatusText + ".//./+"
            End Select
        Next i
        ' Characters that match no Case add nothing to the output.
        Return StatusText
    End Function

End Module
