Imports Xunit

Namespace MyShop
Public Class MoneyTests

    ' Job 14: the money helpers of MainModule, as the receipt and the product card use them.
    <Fact>
    Public Sub MoneyHelpersFormatReadAndSpellPrices()
        Assert.Equal("1200 руб. 50 коп.", GetPrice(1200.5))
        ' The fraction of 10/3 shows as two kopeck digits, 33.
        Assert.Equal("3 руб. 33 коп.", GetPrice(10 / 3))
        Assert.Equal("Одна тысяча двести тридцать четыре рубля 56 копеек", MoneyToWord(1234.56))
        ' StringToDouble takes a comma as the decimal separator, while ObjectToDouble below reads
        ' a point as well as a number passed directly.
        Assert.Equal(12.5, StringToDouble("12,5"))
        Assert.Equal(12.5, ObjectToDouble("12.5"))
        Assert.Equal(12.5, ObjectToDouble(12.5))
    End Sub

    <Fact>
    Public Sub GetPriceGivesNoKopecksForNothingAndPadsWholeRoubles()
        Assert.Equal("0 руб.", GetPrice(0))
        ' A negative amount prints like zero, with no kopeck part; a whole positive amount still
        ' gets "00 коп.".
        Assert.Equal("0 руб.", GetPrice(-3))
        Assert.Equal("1200 руб. 00 коп.", GetPrice(1200))
    End Sub

    <Fact>
    Public Sub MoneyToWordAgreesNumberGenderAndCurrency()
        Assert.Equal("Две тысячи два рубля 00 копеек", MoneyToWord(2002))
        ' Zero thousands-units write nothing, and "рублей" agrees with the 000 last group, while
        ' 01 takes "копейка".
        Assert.Equal("Два миллиона двенадцать тысяч рублей 01 копейка", MoneyToWord(2012000.01))
        Assert.Equal("Одиннадцать рублей 21 копейка", MoneyToWord(11.21))
        ' The second argument 1 switches the currency to dollars and cents.
        Assert.Equal("Двадцать один доллар США 03 цента", MoneyToWord(21.03, 1))
    End Sub

    <Fact>
    Public Sub ObjectToDoubleFallsBackToTheDefault()
        Assert.Equal(7, ObjectToDouble(DBNull.Value, 7, True))
        Assert.Equal(0, ObjectToDouble(DBNull.Value))
        Assert.Equal(3, StringToDouble("abc", 3))
        Assert.Equal(0, StringToDouble(""))
        ' A parenthesised number reads as negative.
        Assert.Equal(-5, StringToDouble("(5)"))
    End Sub

End Class
End Namespace
