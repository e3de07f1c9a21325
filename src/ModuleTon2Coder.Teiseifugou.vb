' Builds a dot-dash string from a text one input unit at a time: a single Select Case picks the
' group for each unit and appends it, so characters listed in the same Case always share a group.
' Full-width voiced and semi-voiced kana append a base group and then a mark group, while several
' half-width kana take a following ﾞ with them in the same pass. Square brackets join characters
' into one group by dropping the last output character after each input. Output and bracket state
' live in module fields that each call resets, so two calls running at once would write into the
' same fields.
Partial Module ModuleTon2Coder

    ''' <summary>
    ''' Builds the code for str in StrTeiseifugouDotDash and returns it. A dot is ".", a dash is "/", "+"
    ''' ends each character and a space marks a word gap. Characters with no Case add nothing. Latin
    ''' letters map to the same codes as the kana that share their Case.
    ''' </summary>
    Public Function PlLetterToDotDashMakeTeiseifugou(ByVal str As String, ByVal blWabun As Boolean) As String
        ' intLength fixes the loop bound once; i itself is also moved forward inside the loop when
        ' a half-width kana takes its mark.
        Dim intLength, i As Integer
        ' ch is one UTF-16 unit of str; strNext is the unit after it, or "" when ch is the last
        ' one, because Mid past the end returns an empty string.
        Dim ch, strNext As String
        ' intOutLength is read only for the trim of a bracket run.
        Dim intOutLength As Integer

        ' StrTeiseifugouDotDash and BlInBracket are module state, so both are cleared for each call,
        ' and a run opened by "[" in an earlier call and never closed does not stay open for this one.
        StrTeiseifugouDotDash = ""
        BlInBracket = False
        ' Len of a Nothing string is 0, so a null str skips the loop and the call returns an empty
        ' string.
        intLength = Len(str)
        ' The bound is read once, before the first pass. An i += 1 below runs only when strNext is
        ' a mark, which needs i + 1 to be at most intLength, so the skip never jumps past the end.
        For i = 1 To intLength
            ' Mid is 1-based. A character outside the Basic Multilingual Plane arrives as two
            ' surrogate units, and neither matches a Case, so it adds nothing.
            ch = Mid(str, i, 1)
            ' Only the first Case that lists ch runs. Most Cases append one group closed by "+";
            ' the voiced and semi-voiced kana append two, "[" appends nothing, and the spaces and
            ' "]" append a single character.
            Select Case ch
                ' Example: "Ai" gives "./+..+", one group per letter, each ending in "+".
                Case "A", "a", "Ａ", "ａ", "い", "ぃ", "イ", "ィ", "ｲ", "ｨ"
                    StrTeiseifugouDotDash += "./+"
                Case "B", "b", "Ｂ", "ｂ", "は", "ハ", "ﾊ"
                    StrTeiseifugouDotDash += "/...+"
                Case "C", "c", "Ｃ", "ｃ", "に", "ニ", "ﾆ"
                    StrTeiseifugouDotDash += "/./.+"
                Case "D", "d", "Ｄ", "ｄ", "ほ", "ホ", "ﾎ"
                    StrTeiseifugouDotDash += "/..+"
                Case "E", "e", "Ｅ", "ｅ", "へ", "ヘ"
                    StrTeiseifugouDotDash += ".+"
                Case "F", "f", "Ｆ", "ｆ", "ち", "チ"
                    StrTeiseifugouDotDash += "../.+"
                Case "G", "g", "Ｇ", "ｇ", "り", "リ", "ﾘ"
                    StrTeiseifugouDotDash += "//.+"
                Case "H", "h", "Ｈ", "ｈ", "ぬ", "ヌ", "ﾇ"
                    StrTeiseifugouDotDash += "....+"
                ' A lone ﾞ gets the same "..+" that voiced kana add after their base group. So
                ' "ｹﾞ" also comes out as "/.//+..+", the group for ゲ: ｹ matches the Y Case, then ﾞ
                ' is coded on its own pass.
                Case "I", "i", "Ｉ", "ｉ", "ﾞ"
                    StrTeiseifugouDotDash += "..+"
                Case "J", "j", "Ｊ", "ｊ", "を", "ヲ", "ｦ"
                    StrTeiseifugouDotDash += ".///+"
                Case "K", "k", "Ｋ", "ｋ", "わ", "ワ", "ﾜ"
                    StrTeiseifugouDotDash += "/./+"
                Case "L", "l", "Ｌ", "ｌ", "か", "カ"
                    StrTeiseifugouDotDash += "./..+"
                ' Small kana such as ょ share the group of their full-size forms, so the output
                ' does not show which size was typed.
                Case "M", "m", "Ｍ", "ｍ", "よ", "ょ", "ヨ", "ョ", "ﾖ", "ｮ"
                    StrTeiseifugouDotDash += "//+"
                Case "N", "n", "Ｎ", "ｎ", "た", "タ"
                    StrTeiseifugouDotDash += "/.+"
                Case "O", "o", "Ｏ", "ｏ", "れ", "レ", "ﾚ"
                    StrTeiseifugouDotDash += "///+"
                Case "P", "p", "Ｐ", "ｐ", "つ", "っ", "ツ", "ッ"
                    StrTeiseifugouDotDash += ".//.+"
                Case "Q", "q", "Ｑ", "ｑ", "ね", "ネ", "ﾈ"
                    StrTeiseifugouDotDash += "//./+"
                Case "R", "r", "Ｒ", "ｒ", "な", "ナ", "ﾅ"
                    StrTeiseifugouDotDash += "./.+"
                Case "S", "s", "Ｓ", "ｓ", "ら", "ラ", "ﾗ"
                    StrTeiseifugouDotDash += "...+"
                Case "T", "t", "Ｔ", "ｔ", "む", "ム", "ﾑ"
                    StrTeiseifugouDotDash += "/+"
                Case "U", "u", "Ｕ", "ｕ", "う", "ぅ", "ウ", "ゥ", "ｳ", "ｩ"
                    StrTeiseifugouDotDash += "../+"
                Case "V", "v", "Ｖ", "ｖ", "く", "ク"
                    StrTeiseifugouDotDash += ".../+"
                Case "W", "w", "Ｗ", "ｗ", "や", "ゃ", "ヤ", "ャ", "ﾔ", "ｬ"
                    StrTeiseifugouDotDash += ".//+"
                Case "X", "x", "Ｘ", "ｘ", "ま", "マ", "ﾏ"
                    StrTeiseifugouDotDash += "/../+"
                Case "Y", "y", "Ｙ", "ｙ", "け", "ケ", "ｹ"
                    StrTeiseifugouDotDash += "/.//+"
                Case "Z", "z", "Ｚ", "ｚ", "ふ", "フ"
                    StrTeiseifugouDotDash += "//..+"
                Case "１", "1", "一"
                    StrTeiseifugouDotDash += ".////+"
                Case "２", "2", "二"
                    StrTeiseifugouDotDash += "..///+"
                Case "３", "3", "三"
                    StrTeiseifugouDotDash += "...//+"
                Case "４", "4", "四"
                    StrTeiseifugouDotDash += "..../+"
                Case "５", "5", "五"
                    StrTeiseifugouDotDash += ".....+"
                Case "６", "6", "六"
                    StrTeiseifugouDotDash += "/....+"
                Case "７", "7", "七"
                    StrTeiseifugouDotDash += "//...+"
                Case "８", "8", "八"
                    StrTeiseifugouDotDash += "///..+"
                Case "９", "9", "九"
                    StrTeiseifugouDotDash += "////.+"
                Case "０", "0", "〇"
                    StrTeiseifugouDotDash += "/////+"
                Case ".", "、"
                    StrTeiseifugouDotDash += "./././+" '符号
                Case ","
                    StrTeiseifugouDotDash += "//..//+" '符号
                Case "?", "？"
                    StrTeiseifugouDotDash += "..//..+" '符号
                ' These are input slashes; in the output "/" always stands for a dash, so an input
                ' "/" becomes the same group as も.
                Case "／", "/", "も", "モ", "ﾓ"
                    StrTeiseifugouDotDash += "/../.+" '記号
                Case "(", "（"
                    ' blWabun is read only in the Cases for "(", ")" and "="; every other
                    ' character codes the same either way. Example: "()" gives "/.//.+/.//./+"
                    ' when it is False and "/.//./+./../.+" when it is True.
                    If blWabun = True Then '和文ならば
                        StrTeiseifugouDotDash += "/.//./+" '符号
                    Else
                        StrTeiseifugouDotDash += "/.//.+" '符号
                    End If
                Case ")", "）"
                    ' Groups overlap here: with blWabun False, ")" gives the group that "(" gets
                    ' when it is True, and with blWabun True, ")" gives the same group as a double
                    ' quote, so the output alone does not show which was typed.
                    If blWabun = True Then '和文ならば
                        StrTeiseifugouDotDash += "./../.+" '符号
                    Else
                        StrTeiseifugouDotDash += "/.//./+" '符号
                    End If
                Case "=", "＝"
                    ' With blWabun False, "=" gives the group of め; with True it gives the group
                    ' of 「.
                    If blWabun = True Then
                        StrTeiseifugouDotDash += "/..///+" '記号
                    Else
                        StrTeiseifugouDotDash += "/.../+" '記号
                    End If
                Case "め", "メ", "ﾒ"
                    StrTeiseifugouDotDash += "/.../+" '記号
                ' Input "+" becomes the group of ん and is never copied through as a bare
                ' separator.
                Case "+", "＋", "ん", "ン", "ﾝ"
                    StrTeiseifugouDotDash += "././.+" '記号
                Case "－", "-"
                    StrTeiseifugouDotDash += "/..../+" '記号
                Case "’", "'"
                    StrTeiseifugouDotDash += ".////.+" '記号
                Case """"
                    StrTeiseifugouDotDash += "./../.+" '記号
                Case "訂"
                    StrTeiseifugouDotDash += "........+" '訂正符号
                Case "@"
                    StrTeiseifugouDotDash += ".//./.+" '記号
                Case "あ", "ぁ", "ア", "ァ", "ｱ", "ｧ"
                    StrTeiseifugouDotDash += "//.//+"
                Case "え", "ぇ", "エ", "ェ", "ｴ", "ｪ"
                    StrTeiseifugouDotDash += "/.///+"
                Case "お", "ぉ", "オ", "ォ", "ｵ", "ｫ"
                    StrTeiseifugouDotDash += "./...+"
                Case "き", "キ"
                    StrTeiseifugouDotDash += "/./..+"
                Case "こ", "コ"
                    StrTeiseifugouDotDash += "////+"
                Case "さ", "サ"
                    StrTeiseifugouDotDash += "/././+"
                Case "し", "シ"
                    StrTeiseifugouDotDash += "//./.+"
                Case "す", "ス"
                    StrTeiseifugouDotDash += "///./+"
                Case "せ", "セ"
                    StrTeiseifugouDotDash += ".///.+"
                Case "そ", "ソ"
                    StrTeiseifugouDotDash += "///.+"
                Case "て", "テ"
                    StrTeiseifugouDotDash += "././/+"
                Case "と", "ト"
                    StrTeiseifugouDotDash += "../..+"
                Case "の", "ノ", "ﾉ"
                    StrTeiseifugouDotDash += "..//+"
                Case "ひ", "ヒ"
                    StrTeiseifugouDotDash += "//../+"
                Case "み", "ミ", "ﾐ"
                    StrTeiseifugouDotDash += ".././+"
                Case "ゐ", "ヰ"
                    StrTeiseifugouDotDash += "./../+"
                Case "ゆ", "ゅ", "ユ", "ュ", "ﾕ", "ｭ"
                    StrTeiseifugouDotDash += "/..//+"
                Case "ゑ", "ヱ"
                    StrTeiseifugouDotDash += ".//..+"
                Case "ろ", "ロ", "ﾛ"
                    StrTeiseifugouDotDash += "././+"
                Case "」", "｣"
                    StrTeiseifugouDotDash += "././..+"
                ' Of the half-width kana, ｶ has no Case of its own and lands here. Alone it gives
                ' "./..+", the group of か; when the next unit is ﾞ, the mark's "..+" follows and
                ' the pair codes like が. At the end of str, strNext is "" and only the base is
                ' written.
                Case "が", "ガ", "ｶ"
                    If ch = "ｶ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "./..+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            ' Skipping the mark means the pair takes one pass, so inside a bracket
                            ' run only one trim follows it. "[ｶﾞ]" gives "./..+..+"; if ﾞ had its
                            ' own pass, the second trim would merge the two groups into "./....+".
                            i += 1
                        End If
                    Else
                        ' Full-width が and ガ write the base group and "..+" in one pass; in a
                        ' bracket run only the last "+" is trimmed, so the two groups stay apart.
                        StrTeiseifugouDotDash += "./..+..+"
                    End If
                ' Each later Case that lists a half-width kana in its Case line repeats the ｶ
                ' pattern: the base group, then "..+" and a skip of the mark when ﾞ comes next.
                Case "ぎ", "ギ", "ｷ"
                    If ch = "ｷ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "/./..+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "/./..+..+"
                    End If
                Case "ぐ", "グ", "ｸ"
                    If ch = "ｸ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += ".../+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += ".../+..+"
                    End If
                Case "げ", "ゲ"
                    If ch = "ｹ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "/.//+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "/.//+..+"
                    End If
                Case "ご", "ゴ", "ｺ"
                    If ch = "ｺ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "////+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "////+..+"
                    End If
                Case "ざ", "ザ", "ｻ"
                    If ch = "ｻ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "/././+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "/././+..+"
                    End If
                Case "じ", "ジ", "ｼ"
                    If ch = "ｼ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "//./.+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "//./.+..+"
                    End If
                Case "ず", "ズ", "ｽ"
                    If ch = "ｽ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "///./+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "///./+..+"
                    End If
                Case "ぜ", "ゼ", "ｾ"
                    If ch = "ｾ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += ".///.+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += ".///.+..+"
                    End If
                Case "ぞ", "ゾ", "ｿ"
                    If ch = "ｿ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "///.+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "///.+..+"
                    End If
                Case "だ", "ダ", "ﾀ"
                    If ch = "ﾀ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "/.+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "/.+..+"
                    End If
                Case "ぢ", "ヂ", "ﾁ"
                    If ch = "ﾁ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "../.+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "../.+..+"
                    End If
                ' Both ﾂ and small ｯ code as ".//.+", the group of つ and っ, and either can take a
                ' following ﾞ.
                Case "づ", "ヅ", "ﾂ", "ｯ"
                    If ch = "ﾂ" Or ch = "ｯ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += ".//.+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += ".//.+..+"
                    End If
                Case "で", "デ", "ﾃ"
                    If ch = "ﾃ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "././/+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "././/+..+"
                    End If
                Case "ど", "ド", "ﾄ"
                    If ch = "ﾄ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "../..+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "../..+..+"
                    End If
                Case "ば", "バ"
                    If ch = "ﾊ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "/...+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "/...+..+"
                    End If
                ' ﾋ lands here and checks only for ﾞ; for "ﾋﾟ" the ﾟ is left for its own pass,
                ' giving "//../+..//.+", the same as ピ.
                Case "び", "ビ", "ﾋ"
                    If ch = "ﾋ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "//../+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "//../+..+"
                    End If
                Case "ぶ", "ブ", "ﾌ"
                    If ch = "ﾌ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "//..+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "//..+..+"
                    End If
                ' ﾍ alone codes like へ; with ﾞ next it gives ".+..+", the same as べ.
                Case "べ", "ベ", "ﾍ"
                    If ch = "ﾍ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += ".+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += ".+..+"
                    End If
                Case "ぼ", "ボ"
                    If ch = "ﾎ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "/..+"
                        If strNext = "ﾞ" Then
                            StrTeiseifugouDotDash += "..+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "/..+..+"
                    End If
                Case "ぱ", "パ"
                    If ch = "ﾊ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "/...+"
                        If strNext = "ﾟ" Then
                            StrTeiseifugouDotDash += "..//.+"
                            i += 1
                        End If
                    Else
                        ' Full-width semi-voiced kana write the base group and then "..//.+", the
                        ' group a lone ﾟ also gets, in one pass.
                        StrTeiseifugouDotDash += "/...+..//.+"
                    End If
                Case "ぴ", "ピ"
                    If ch = "ﾋ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "//../+"
                        If strNext = "ﾟ" Then
                            StrTeiseifugouDotDash += "..//.+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "//../+..//.+"
                    End If
                Case "ぷ", "プ"
                    If ch = "ﾌ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "//..+"
                        If strNext = "ﾟ" Then
                            StrTeiseifugouDotDash += "..//.+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "//..+..//.+"
                    End If
                Case "ぺ", "ペ"
                    If ch = "ﾍ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += ".+"
                        If strNext = "ﾟ" Then
                            StrTeiseifugouDotDash += "..//.+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += ".+..//.+"
                    End If
                Case "ぽ", "ポ"
                    If ch = "ﾎ" Then
                        strNext = Mid(str, i + 1, 1)
                        StrTeiseifugouDotDash += "/..+"
                        If strNext = "ﾟ" Then
                            StrTeiseifugouDotDash += "..//.+"
                            i += 1
                        End If
                    Else
                        StrTeiseifugouDotDash += "/..+..//.+"
                    End If
                ' A half-width kana is followed by ﾟ for its semi-voiced mark, so "ﾊﾟ" gives the
                ' same "/...+..//.+" as パ.
                Case "ﾟ"
                    StrTeiseifugouDotDash += "..//.+"
                ' Half- and full-width spaces both add a bare " " with no "+", so "A B" gives "./+
                ' /...+". Inside a bracket run the trim right after removes that space, so no gap
                ' is left.
                Case " ", "　"
                    StrTeiseifugouDotDash += " " '空白
                Case "「"
                    StrTeiseifugouDotDash += "/..///+" '記号
                Case "。"
                    StrTeiseifugouDotDash += ".../.+" '記号
                ' "[" opens a run. From here on, each pass of the loop, except one for a character with
                ' no Case, removes the last character of the output, this pass included. That also
                ' drops the "+" after the character just before "[", so that character joins the run.
                Case "["
                    BlInBracket = True
                ' る gives the group that "(" gets with blWabun False.
                Case "る", "ル", "ﾙ"
                    StrTeiseifugouDotDash += "/.//.+" '記号
                Case "ー", "ｰ"
                    StrTeiseifugouDotDash += ".//./+" '記号
                ' The flag is cleared before the trim check below, so the "+" written here
                ' survives and closes the run. "A[B]" gives ".//...+": "[" trims A's "+", B's "+"
                ' is trimmed on its own pass, and this "+" ends the joined group. A "]" with no
                ' open run just adds another "+", so "A]" gives "./++".
                Case "]"
                    BlInBracket = False
                    StrTeiseifugouDotDash += "+"
                ' A character with no Case adds nothing, so it skips the trim, which would remove a
                ' character that an earlier input produced.
                Case Else
                    Continue For
            End Select
            ' During a run, the trim runs after every other input character, spaces included.
            If BlInBracket = True Then
                Try
                    ' A run left open at the end of str keeps this trim on its last pass, so "[A"
                    ' returns "./" with no closing "+".
                    intOutLength = Len(StrTeiseifugouDotDash)
                    ' When "[" is the first input the output is still empty; the length check
                    ' keeps Left from being called with -1, which raises an ArgumentException.
                    If intOutLength >= 1 Then StrTeiseifugouDotDash = Left(StrTeiseifugouDotDash, intOutLength - 1) 'ラストの余分な高なしを削除
                Catch ex As Exception
                End Try
            End If
        Next i
        ' The returned string is the same value left in StrTeiseifugouDotDash.
        Return StrTeiseifugouDotDash
    End Function
End Module
