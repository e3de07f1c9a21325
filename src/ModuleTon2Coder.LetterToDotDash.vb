' Converts plain text into a Morse-style string in which "." is a short element, "/" is a long
' element and "+" ends each character. It covers Latin letters, digits, punctuation and Japanese
' kana in hiragana, full-width katakana and half-width katakana. One Select Case per character
' picks the code from the first Case that lists the character, so a character listed in several
' Cases always takes the earliest one. Half-width voiced kana use a one-character look-ahead, and
' bracketed prosign tokens use a four-character look-ahead; both skip ahead in the loop. blWabun
' changes only the parenthesis codes, the module-level correction-sign option picks the code for
' "訂", and characters with no Case add nothing.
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

        ' StrDotDash is module-level and serves as both the work buffer and the return value. It
        ' is cleared first so that output from the previous call does not lead this result.
        StrDotDash = ""
        ' Len is read once, so the loop bound stays fixed even when branches below advance i
        ' themselves. Len of Nothing is 0, so a Nothing input never enters the loop and an empty
        ' string is returned.
        c = Len(str)
        ' Some branches also increase i inside the body, and Next then adds its own step of 1, so
        ' an extra i = i + 1 skips exactly one following character.
        For i = 1 To c
            s = Mid(str, i, 1)
            Select Case s
                ' Each code is the element pattern followed by "+", so upper and lower case, both
                ' widths and the kana sharing a code all append the same text. For example, "A",
                ' "ａ" and "ｲ" each give "./+", and small kana such as "ぃ" share the code of their
                ' full-size form.
                Case "A", "a", "Ａ", "ａ", "い", "ぃ", "イ", "ィ", "ｲ", "ｨ" : StrDotDash = StrDotDash + "./+"
                ' Half-width "ﾊ" and "ﾎ" are matched in these Latin-letter Cases because these are
                ' the first Cases that list them, so a following "ﾞ" or "ﾟ" is converted by its
                ' own Case on the next pass; "ﾊﾞ" still gives "/...+..+", like "バ".
                Case "B", "b", "Ｂ", "ｂ", "は", "ハ", "ﾊ" : StrDotDash = StrDotDash + "/...+"
                Case "C", "c", "Ｃ", "ｃ", "に", "ニ", "ﾆ" : StrDotDash = StrDotDash + "/./.+"
                Case "D", "d", "Ｄ", "ｄ", "ほ", "ホ", "ﾎ" : StrDotDash = StrDotDash + "/..+"
                Case "E", "e", "Ｅ", "ｅ", "へ", "ヘ" : StrDotDash = StrDotDash + ".+"
                Case "F", "f", "Ｆ", "ｆ", "ち", "チ" : StrDotDash = StrDotDash + "../.+"
                Case "G", "g", "Ｇ", "ｇ", "り", "リ", "ﾘ" : StrDotDash = StrDotDash + "//.+"
                Case "H", "h", "Ｈ", "ｈ", "ぬ", "ヌ", "ﾇ" : StrDotDash = StrDotDash + "....+"
                ' "ﾞ" shares the "I" code "..+", which is also the suffix the voiced-kana branches
                ' below append, so a voiced mark typed separately and one built into a full-width
                ' kana end in the same code.
                Case "I", "i", "Ｉ", "ｉ", "ﾞ" : StrDotDash = StrDotDash + "..+"
                Case "J", "j", "Ｊ", "ｊ", "を", "ヲ", "ｦ" : StrDotDash = StrDotDash + ".///+"
                Case "K", "k", "Ｋ", "ｋ", "わ", "ワ", "ﾜ" : StrDotDash = StrDotDash + "/./+"
                Case "L", "l", "Ｌ", "ｌ", "か", "カ" : StrDotDash = StrDotDash + "./..+"
                Case "M", "m", "Ｍ", "ｍ", "よ", "ょ", "ヨ", "ョ", "ﾖ", "ｮ" : StrDotDash = StrDotDash + "//+"
                Case "N", "n", "Ｎ", "ｎ", "た", "タ" : StrDotDash = StrDotDash + "/.+"
                Case "O", "o", "Ｏ", "ｏ", "れ", "レ", "ﾚ" : StrDotDash = StrDotDash + "///+"
                Case "P", "p", "Ｐ", "ｐ", "つ", "っ", "ツ", "ッ" : StrDotDash = StrDotDash + ".//.+"
                Case "Q", "q", "Ｑ", "ｑ", "ね", "ネ", "ﾈ" : StrDotDash = StrDotDash + "//./+"
                Case "R", "r", "Ｒ", "ｒ", "な", "ナ", "ﾅ" : StrDotDash = StrDotDash + "./.+"
                Case "S", "s", "Ｓ", "ｓ", "ら", "ラ", "ﾗ" : StrDotDash = StrDotDash + "...+"
                Case "T", "t", "Ｔ", "ｔ", "む", "ム", "ﾑ" : StrDotDash = StrDotDash + "/+"
                Case "U", "u", "Ｕ", "ｕ", "う", "ぅ", "ウ", "ゥ", "ｳ", "ｩ" : StrDotDash = StrDotDash + "../+"
                Case "V", "v", "Ｖ", "ｖ", "く", "ク" : StrDotDash = StrDotDash + ".../+"
                Case "W", "w", "Ｗ", "ｗ", "や", "ゃ", "ヤ", "ャ", "ﾔ", "ｬ" : StrDotDash = StrDotDash + ".//+"
                Case "X", "x", "Ｘ", "ｘ", "ま", "マ", "ﾏ" : StrDotDash = StrDotDash + "/../+"
                ' Half-width "ｹ" is matched here, so a following "ﾞ" is converted separately by
                ' its own Case and "ｹﾞ" still gives "/.//+..+", the same as "ゲ".
                Case "Y", "y", "Ｙ", "ｙ", "け", "ケ", "ｹ" : StrDotDash = StrDotDash + "/.//+"
                Case "Z", "z", "Ｚ", "ｚ", "ふ", "フ" : StrDotDash = StrDotDash + "//..+"
                ' Kanji numerals map onto the same codes as the ASCII and full-width digits, so
                ' "三", "3" and "３" all give "...//+".
                Case "1", "１", "一" : StrDotDash = StrDotDash + ".////+"
                Case "2", "２", "二" : StrDotDash = StrDotDash + "..///+"
                Case "3", "３", "三" : StrDotDash = StrDotDash + "...//+"
                Case "4", "４", "四" : StrDotDash = StrDotDash + "..../+"
                Case "5", "５", "五" : StrDotDash = StrDotDash + ".....+"
                Case "6", "６", "六" : StrDotDash = StrDotDash + "/....+"
                Case "7", "７", "七" : StrDotDash = StrDotDash + "//...+"
                Case "8", "８", "八" : StrDotDash = StrDotDash + "///..+"
                Case "9", "９", "九" : StrDotDash = StrDotDash + "////.+"
                Case "0", "０", "〇" : StrDotDash = StrDotDash + "/////+"
                Case ".", "、" : StrDotDash = StrDotDash + "./././+"
                Case "," : StrDotDash = StrDotDash + "//..//+"
                Case "?", "？" : StrDotDash = StrDotDash + "..//..+"
                Case "/", "／", "も", "モ", "ﾓ" : StrDotDash = StrDotDash + "/../.+"
                ' blWabun is read only here and in the next Case. When it is True, "(" gives
                ' "/.//./+", which is the code non-Wabun text uses for ")". When it is False, "("
                ' gives "/.//.+", the same code as "[KN]" and "る".
                Case "(", "（" : If blWabun = True Then StrDotDash = StrDotDash + "/.//./+" Else StrDotDash = StrDotDash + "/.//.+"
                ' When blWabun is True, ")" gives "./../.+", the same code as the double quote
                ' below.
                Case ")", "）" : If blWabun = True Then StrDotDash = StrDotDash + "./../.+" Else StrDotDash = StrDotDash + "/.//./+"
                ' "=" and "め" in the next Case append identical codes, so the output alone does
                ' not distinguish them.
                Case "=", "＝" : StrDotDash = StrDotDash + "/.../+"
                Case "め", "メ", "ﾒ" : StrDotDash = StrDotDash + "/.../+"
                ' A plus sign in the input is converted like any other character. In its code
                ' "././.+", only the final "+" acts as the character end, and the code is shared
                ' with "ん".
                Case "+", "＋", "ん", "ン", "ﾝ" : StrDotDash = StrDotDash + "././.+"
                Case "-", "－" : StrDotDash = StrDotDash + "/..../+"
                Case "'", "’" : StrDotDash = StrDotDash + ".////.+"
                Case """" : StrDotDash = StrDotDash + "./../.+"
                ' The code for "訂" depends on the module-level option. The value "[HH]" appends
                ' eight short elements, and any other value is passed to
                ' PlLetterToDotDashMakeTeiseifugou with False, whose returned string is appended
                ' as is.
                Case "訂" : Select Case StrCoderOptionTeiseifugou '訂正符号オプション
                                Case "[HH]" : StrDotDash = StrDotDash + "........+"
                                Case Else : StrDotDash = StrDotDash + PlLetterToDotDashMakeTeiseifugou(StrCoderOptionTeiseifugou, False)
                            End Select
                Case "@" : StrDotDash = StrDotDash + ".//./.+"
                Case "あ", "ぁ", "ア", "ァ", "ｱ", "ｧ" : StrDotDash = StrDotDash + "//.//+"
                Case "え", "ぇ", "エ", "ェ", "ｴ", "ｪ" : StrDotDash = StrDotDash + "/.///+"
                Case "お", "ぉ", "オ", "ォ", "ｵ", "ｫ" : StrDotDash = StrDotDash + "./...+"
                Case "き", "キ" : StrDotDash = StrDotDash + "/./..+"
                Case "こ", "コ" : StrDotDash = StrDotDash + "////+"
                Case "さ", "サ" : StrDotDash = StrDotDash + "/././+"
                Case "し", "シ" : StrDotDash = StrDotDash + "//./.+"
                Case "す", "ス" : StrDotDash = StrDotDash + "///./+"
                Case "せ", "セ" : StrDotDash = StrDotDash + ".///.+"
                Case "そ", "ソ" : StrDotDash = StrDotDash + "///.+"
                Case "て", "テ" : StrDotDash = StrDotDash + "././/+"
                Case "と", "ト" : StrDotDash = StrDotDash + "../..+"
                Case "の", "ノ", "ﾉ" : StrDotDash = StrDotDash + "..//+"
                Case "ひ", "ヒ" : StrDotDash = StrDotDash + "//../+"
                Case "み", "ミ", "ﾐ" : StrDotDash = StrDotDash + ".././+"
                Case "ゐ", "ヰ" : StrDotDash = StrDotDash + "./../+"
                Case "ゆ", "ゅ", "ユ", "ュ", "ﾕ", "ｭ" : StrDotDash = StrDotDash + "/..//+"
                Case "ゑ", "ヱ" : StrDotDash = StrDotDash + ".//..+"
                Case "ろ", "ロ", "ﾛ" : StrDotDash = StrDotDash + "././+"
                Case "」", "｣" : StrDotDash = StrDotDash + "././..+"
                ' This branch reads one character ahead. The base code for "ｶ" is appended, and
                ' only if the next character is "ﾞ" is the voiced-mark code "..+" added and i
                ' advanced past it. So "ｶﾞ" gives "./..+..+", exactly like full-width "が" in the
                ' Else part. Without the i = i + 1, the "ﾞ" would be converted again on the next
                ' pass and "..+" would appear twice.
                Case "が", "ガ", "ｶ" : If s = "ｶ" Then
                        ' At the end of the text Mid past the last character yields no character,
                        ' so the test below fails and only the base code is added.
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "./..+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        ' A full-width voiced kana appends its base code and the voiced-mark code
                        ' together, the same as the plain kana followed by "ﾞ".
                        StrDotDash = StrDotDash + "./..+..+"
                    End If
                Case "ぎ", "ギ", "ｷ" : If s = "ｷ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "/./..+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "/./..+..+"
                    End If
                Case "ぐ", "グ", "ｸ" : If s = "ｸ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + ".../+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + ".../+..+"
                    End If
                Case "げ", "ゲ", "ｹ" : If s = "ｹ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "/.//+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "/.//+..+"
                    End If
                Case "ご", "ゴ", "ｺ" : If s = "ｺ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "////+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "////+..+"
                    End If
                Case "ざ", "ザ", "ｻ" : If s = "ｻ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "/././+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "/././+..+"
                    End If
                Case "じ", "ジ", "ｼ" : If s = "ｼ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "//./.+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "//./.+..+"
                    End If
                Case "ず", "ズ", "ｽ" : If s = "ｽ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "///./+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "///./+..+"
                    End If
                Case "ぜ", "ゼ", "ｾ" : If s = "ｾ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + ".///.+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + ".///.+..+"
                    End If
                Case "ぞ", "ゾ", "ｿ" : If s = "ｿ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "///.+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "///.+..+"
                    End If
                Case "だ", "ダ", "ﾀ" : If s = "ﾀ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "/.+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "/.+..+"
                    End If
                Case "ぢ", "ヂ", "ﾁ" : If s = "ﾁ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "../.+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "../.+..+"
                    End If
                ' Both the half-width "ﾂ" and the small "ｯ" take the look-ahead path, so "ｯﾞ" also
                ' gives ".//.+..+".
                Case "づ", "ヅ", "ﾂ", "ｯ" : If s = "ﾂ" Or s = "ｯ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + ".//.+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + ".//.+..+"
                    End If
                Case "で", "デ", "ﾃ" : If s = "ﾃ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "././/+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "././/+..+"
                    End If
                Case "ど", "ド", "ﾄ" : If s = "ﾄ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "../..+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "../..+..+"
                    End If
                Case "ば", "バ", "ﾊ" : If s = "ﾊ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "/...+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "/...+..+"
                    End If
                ' When "ﾋ" is followed by "ﾟ" rather than "ﾞ", this branch adds only the base code
                ' and leaves the "ﾟ" for its own Case below. So "ﾋﾟ" still gives "//../+..//.+",
                ' like "ピ".
                Case "び", "ビ", "ﾋ" : If s = "ﾋ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "//../+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "//../+..+"
                    End If
                Case "ぶ", "ブ", "ﾌ" : If s = "ﾌ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "//..+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "//..+..+"
                    End If
                Case "べ", "ベ", "ﾍ" : If s = "ﾍ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + ".+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + ".+..+"
                    End If
                Case "ぼ", "ボ", "ﾎ" : If s = "ﾎ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "/..+"
                        If s = "ﾞ" Then : StrDotDash = StrDotDash + "..+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "/..+..+"
                    End If
                Case "ぱ", "パ", "ﾊ" : If s = "ﾊ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "/...+"
                        If s = "ﾟ" Then : StrDotDash = StrDotDash + "..//.+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "/...+..//.+"
                    End If
                Case "ぴ", "ピ", "ﾋ" : If s = "ﾋ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "//../+"
                        If s = "ﾟ" Then : StrDotDash = StrDotDash + "..//.+" : i = i + 1 : End If
                    Else
                        ' A full-width semi-voiced kana appends its base code followed by the
                        ' semi-voiced-mark code "..//.+".
                        StrDotDash = StrDotDash + "//../+..//.+"
                    End If
                Case "ぷ", "プ", "ﾌ" : If s = "ﾌ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "//..+"
                        If s = "ﾟ" Then : StrDotDash = StrDotDash + "..//.+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "//..+..//.+"
                    End If
                Case "ぺ", "ペ", "ﾍ" : If s = "ﾍ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + ".+"
                        If s = "ﾟ" Then : StrDotDash = StrDotDash + "..//.+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + ".+..//.+"
                    End If
                Case "ぽ", "ポ", "ﾎ" : If s = "ﾎ" Then
                        s = Mid(str, i + 1, 1)
                        StrDotDash = StrDotDash + "/..+"
                        If s = "ﾟ" Then : StrDotDash = StrDotDash + "..//.+" : i = i + 1 : End If
                    Else
                        StrDotDash = StrDotDash + "/..+..//.+"
                    End If
                ' A half-width kana is followed by ﾟ for its semi-voiced mark, sent as the
                ' semi-voiced-mark code, so "ﾊﾟ" gives the same "/...+..//.+" as full-width "パ".
                Case "ﾟ" : StrDotDash = StrDotDash + "..//.+"
                ' A space adds a single " " with no "+", so a word gap appears as "+ " between
                ' codes; for example, "E T" gives ".+ /+". Both the ASCII space and the full-width
                ' space are handled.
                Case " ", "　" : StrDotDash = StrDotDash + " "
                ' "。" shares ".../.+" with the 「ラタ」 token below.
                Case "。" : StrDotDash = StrDotDash + ".../.+"
                ' Prosigns are written as bracketed tokens such as "[BK]" or "「ホレ」". i = i + 3
                ' (4 for "[HEE]") plus the loop's own step moves past the whole token. If nothing
                ' matches, "[" sends nothing, "「" sends its own code, and the characters after it
                ' are converted one by one.
                Case "[", "「" : s = Mid(str, i, 4)
                    Select Case s
                        ' Full-width and half-width spellings of each prosign are listed together.
                        ' Each of these tokens is four characters long, hence i = i + 3.
                        Case "「ほれ」", "「ホレ」", "[ﾎﾚ]" : StrDotDash = StrDotDash + "/..///+" : i = i + 3
                        Case "「らた」", "「ラタ」", "[ﾗﾀ]" : StrDotDash = StrDotDash + ".../.+" : i = i + 3
                        Case "[VA]" : StrDotDash = StrDotDash + "..././+" : i = i + 3
                        ' For example, with "[BK]" at position 1, "/..././+" is appended, i
                        ' becomes 4, and the loop step moves to position 5, the first character
                        ' after the token.
                        Case "[BK]" : StrDotDash = StrDotDash + "/..././+" : i = i + 3
                        Case "[KN]" : StrDotDash = StrDotDash + "/.//.+" : i = i + 3
                        Case "[AS]" : StrDotDash = StrDotDash + "./...+" : i = i + 3
                        ' "[HEE" is only the first four characters of the five-character token, so
                        ' the closing "]" is checked separately at i + 4. The appended code
                        ' contains spaces between elements, the same character a space in the text
                        ' produces. If the "]" is missing, nothing is added and "H", "E", "E" are
                        ' converted one by one from the next pass.
                        Case "[HEE" : If Mid(str, i + 4, 1) = "]" Then StrDotDash = StrDotDash + ".... . .+" : i = i + 4
                        ' For example, "「ア」" gives "/..///+//.//+././..+", and the closing "」" is
                        ' converted by its own Case. Typed text "[HH]" is not a token here: the
                        ' two letters give "....+....+" and "]" adds nothing, unlike the eight
                        ' dots "訂" produces with the [HH] option.
                        Case Else : If Left(s, 1) = "「" Then StrDotDash = StrDotDash + "/..///+"
                    End Select
                ' "る" shares "/.//.+" with "[KN]" and with the non-Wabun "(".
                Case "る", "ル", "ﾙ" : StrDotDash = StrDotDash + "/.//.+"
                Case "ー", "ｰ" : StrDotDash = StrDotDash + ".//./+"
            End Select
        Next i
        ' The returned string is also left in StrDotDash after the call, until the next call
        ' clears it.
        Return StrDotDash
    End Function

End Module
