<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class CoderTests

    <Fact>
    Public Sub TextBecomesCode()
        ' English and Japanese give different codes for the same brackets.
        Assert.Equal("/.//.+/.//./+", PlLetterToDotDash("()", False))
        Assert.Equal("/.//./+./../.+", PlLetterToDotDash("()", True))
        ' Letters inside [ ] are keyed as one sign: B and K with no "+" between them.
        Assert.Equal("/.+ /..././+", PlLetterToDotDash("N [BK]", False))
        ' The voiced mark ﾞ is coded as a letter of its own after ｶ.
        Assert.Equal("./..+..+/.+", PlLetterToDotDash("ｶﾞﾀ", True))
        ' Small kana take the code of their normal size, and ﾟ after a half-width kana is the semi-voiced mark.
        Assert.Equal(".//+//+../+//.//+.//+/...+..//.+", PlLetterToDotDash("ャョゥｧｬﾊﾟ", True))
        Assert.Equal(".//+//+../+//.//+.//+/...+..//.+", PlLetterToDotDashMakeTeiseifugou("ャョゥｧｬﾊﾟ", True))
        StrCoderOptionTeiseifugou = "[HH]"
        ' 訂 is keyed as the sign set in StrCoderOptionTeiseifugou: here eight dots as one letter,
        ' then SOS as one letter.
        Assert.Equal(".+........+", PlLetterToDotDash("E訂", True))
        StrCoderOptionTeiseifugou = "[SOS]"
        Assert.Equal(".+...///...+", PlLetterToDotDash("E訂", True))
    End Sub

    <Fact>
    Public Sub SpeedGivesDotLength()
        Assert.Equal(60, ConvCwSpeedToDotLength(100))
        Assert.Equal(0, ConvCwSpeedToDotLength("fast"))
    End Sub

End Class
