Imports Xunit

' The rules of modCommon that many jobs rest on.
Public Class ModCommonTests

    ' The server's XmlNode answers become tables through cnvtToDs: one table per run of same-named
    ' elements, its columns from the first element, every value trimmed text.
    <Fact>
    Public Sub CnvtToDsMakesOneTableForEachRunOfElements()
        Dim doc As New Xml.XmlDocument
        doc.LoadXml("<NewDataSet><Table><Id>1</Id><Name> Kenya </Name></Table><Table><Id>2</Id><Name>Japan</Name></Table><Table1><Total>2</Total></Table1></NewDataSet>")
        Dim ds = Target.modCommon.cnvtToDs(doc)
        Assert.Equal(2, ds.Tables.Count)
        Assert.Equal("Kenya|Japan", ds.Tables("Table").Rows(0)("Name") & "|" & ds.Tables("Table").Rows(1)("Name"))
        Assert.Equal("2", ds.Tables("Table1").Rows(0)("Total"))
    End Sub

    <Fact>
    Public Sub CnvtToDsOfAnEmptyAnswerHasNoTables()
        Dim doc As New Xml.XmlDocument
        doc.LoadXml("<NewDataSet />")
        Assert.Equal(0, Target.modCommon.cnvtToDs(doc).Tables.Count)
    End Sub

    ' A later element with a column the first one lacks adds that column.
    <Fact>
    Public Sub CnvtToDsAddsAColumnTheFirstElementLacks()
        Dim doc As New Xml.XmlDocument
        doc.LoadXml("<NewDataSet><Table><Id>1</Id></Table><Table><Id>2</Id><Name>Japan</Name></Table></NewDataSet>")
        Dim ds = Target.modCommon.cnvtToDs(doc)
        Assert.Equal("|Japan", ds.Tables("Table").Rows(0)("Name").ToString & "|" & ds.Tables("Table").Rows(1)("Name"))
    End Sub

    ' The dates the program's SQL compares as yyyyMMdd text.
    <Fact>
    Public Sub DatesBecomeYearMonthDayWithPaddedMonthAndDay()
        Assert.Equal("20240305", Target.modCommon.DtToYMD(#3/5/2024#))
        Assert.Equal("20241231", Target.modCommon.SQlDtFormat(#12/31/2024#))
    End Sub

    <Fact>
    Public Sub GetNumberRoundsToTheDecimalsAsked()
        Assert.Equal(1234.57, Target.modCommon.GetNumber(1234.5678))
        Assert.Equal(1234.6, Target.modCommon.GetNumber(1234.5678, 1))
    End Sub

    ' The key filters of the entry boxes: True or 0 refuses the key.
    <Fact>
    Public Sub NumberBoxesRefuseLettersAndDecimalsBeyondTheLimit()
        Assert.Equal(0, Target.modCommon.f_ValidKey(Asc("a"), Target.modCommon.FieldType.Numeric))
        Assert.Equal(Asc("7"), Target.modCommon.f_ValidKey(Asc("7"), Target.modCommon.FieldType.Numeric))
        Assert.Equal(0, Target.modCommon.f_ValidKey(Asc("'")))
        Assert.True(Target.modCommon.CheckNumber("12.34", 2, New Windows.Forms.KeyPressEventArgs("5"c), 5))
        Assert.False(Target.modCommon.CheckNumber("12.3", 2, New Windows.Forms.KeyPressEventArgs("5"c), 4))
        Assert.True(Target.modCommon.CheckNumber("12", 0, New Windows.Forms.KeyPressEventArgs("."c), 2))
    End Sub

    ' Amounts in words, in lakhs and thousands, with paise.
    <Fact>
    Public Sub AmountsInWordsCountLakhsThousandsAndHundreds()
        Assert.Equal("Rupees Twelve Lakhs Thirty Four Thousand Five Hundred Sixty Seven Only.", Target.modCommon.RupeeInWord(1234567))
        Assert.Equal("Rupees Fifteen Thousand Two Hundred Fifty Only.", Target.modCommon.RupeeInWord(15250))
        Assert.Equal("Rupees One Lakh Only.", Target.modCommon.RupeeInWord(100000))
    End Sub

    <Fact>
    Public Sub AmountsInWordsAddThePaiseAndTheCurrencyAsked()
        Assert.Equal("Rupees Twelve & Five Paise Only.", Target.modCommon.RupeeInWord(12.05))
        Assert.Equal("Dollars One Thousand Two Hundred Thirty Four & Fifty Six Paise Only.", Target.modCommon.RupeeInWord(1234.56, "Dollars"))
        Assert.Equal("Rupees Ninety Nine & Fifteen Paise Only.", Target.modCommon.RupeeInWord(99.15))
    End Sub

    ' A photo stored through CompressImage (sample, order and costing photos) wider than 200 pixels
    ' is brought to 200 wide with its height cut in the same ratio.
    <Fact>
    Public Sub CompressImageKeepsAWidePhotosShape()
        Dim compress = GetType(Target.modCommon).Assembly.GetType("Target.Common").GetMethod("CompressImage")
        Using photo As New Drawing.Bitmap(400, 100), stored = Drawing.Image.FromStream(New IO.MemoryStream(CType(compress.Invoke(Nothing, {photo}), Byte())))
            Assert.Equal("200x50", stored.Width & "x" & stored.Height)
        End Using
    End Sub
End Class
