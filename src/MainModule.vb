Namespace MyShop
Module MainModule

    'Public Application Settings used for access in application
    Public __ConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source={0};"
    Public __UserName As String = ""
    Public __UserID As Integer = 0
    Public __UserIsAdmin As Boolean = False
    Public __TempFolder As String = ""


    ''' <summary>
    ''' Приводит значения вроде '1200.00' к виду 
    ''' '1200 руб. 00 коп.'
    ''' </summary>
    ''' <param name="d">Цена, double</param>
    ''' <returns>Цена, String</returns>
    Public Function GetPrice(ByVal d As Double) As String
        Dim nd As String
        Dim sd As String

        ' Zero and negative prices give "0 руб." with no kopeck part.
        If d <= 0 Then
            Return ("0 руб.")
        End If

        nd = "00"

        ' The price is written with two decimals, and a culture's comma separator becomes a point,
        ' so the split below works in any culture.
        sd = d.ToString("0.00").Replace(",", ".")

        If sd.IndexOf(".") <> -1 Then
            ' The fraction has two digits, so 1200.5 gives "1200 руб. 50 коп." and 10 / 3 gives
            ' "3 руб. 33 коп."
            nd = sd.Substring(sd.IndexOf(".") + 1).PadRight(2, "0"c)
            sd = sd.Substring(0, sd.IndexOf("."))
        End If

        Return String.Format("{0} руб. {1:d2} коп.", sd, nd)
    End Function

    ''' <summary>
    ''' Public function to convert number to phrase
    ''' </summary>
    Public Function MoneyToWord(ByVal d As Double, Optional ByVal moneyType As Integer = 0) As String
        Dim res As String = ""

        ' moneyType 0 means roubles and any other value means US dollars. CDec throws
        ' OverflowException for values outside the Decimal range.
        If moneyType = 0 Then
            res = CurPhrase(CDec(d), "рубль", "рубля", "рублей", "копейка", "копейки", "копеек")
        Else
            res = CurPhrase(CDec(d), "доллар США", "доллара США", "долларов США", "цент", "цента", "центов")
        End If

        Return res
    End Function

    ''' <summary>
    ''' Проверяет, число ли находится в строке
    ''' </summary>
    ''' <param name="value">Проверяемая строка</param>
    Public Function StringToDouble(ByVal value As String) As Double
        Return ObjectToDouble(value, 0, False)
    End Function
    ''' <summary>
    ''' Проверяет, число ли находится в строке
    ''' </summary>
    ''' <param name="value">Проверяемая строка</param>
    ''' <param name="default">Возвращаемое значение в случае ошибки</param>
    Public Function StringToDouble(ByVal value As String, ByVal [default] As Integer) As Double
        Return ObjectToDouble(value, [default], False)
    End Function

    ''' <summary>
    ''' Проверяет, число ли находится у объекта
    ''' </summary>
    ''' <param name="value">Проверяемая строка</param>
    Public Function ObjectToDouble(ByVal value As Object) As Double
        Return ObjectToDouble(value, 0, False)
    End Function

    ''' <summary>
    ''' Проверяет, число ли находится у объекта
    ''' </summary>
    ''' <param name="value">Проверяемая строка</param>
    ''' <param name="checkDbNull">Проверять ли значение на DBNull</param>
    Public Function ObjectToDouble(ByVal value As Object, ByVal checkDbNull As Boolean) As Double
        Return ObjectToDouble(value, 0, checkDbNull)
    End Function

    ''' <summary>
    ''' Проверяет, число ли находится у объекта
    ''' </summary>
    ''' <param name="value">Проверяемая строка</param>
    ''' <param name="default">Возвращаемое значение в случае ошибки</param>
    ''' <param name="checkDbNull">Проверять ли значение на DBNull</param>
    Public Function ObjectToDouble(ByVal value As Object, ByVal [default] As Integer, ByVal checkDbNull As Boolean) As Double
        If checkDbNull Then
            If value Is DBNull.Value Then
                Return [default]
            End If
        End If

        Dim result As Double = 0
        ' Both ',' and '.' become the current culture's decimal separator, so "12,5" and "12.5"
        ' both give 12.5 in any culture.
        Dim sep As String = System.Globalization.NumberFormatInfo.CurrentInfo.CurrencyDecimalSeparator


        ' NumberStyles.Any also accepts signs, currency symbols, exponents and parentheses, so
        ' "(5)" parses as -5. A number is read through its text. Empty or non-numeric text, DBNull
        ' and Nothing give [default].
        If Not Double.TryParse(System.Text.RegularExpressions.Regex.Replace(Convert.ToString(value).Trim, ",|\.", sep), System.Globalization.NumberStyles.Any, System.Threading.Thread.CurrentThread.CurrentCulture, result) Then
            result = [default]
        End If
        Return result
    End Function

#Region "Money Converting"
    ''' <summary>
    ''' Собираем число прописью по частям
    ''' </summary>
    ''' <param name="Value">Число, часть числа</param>
    ''' <param name="IsMale">Род male(true)/female(false)</param>
    Private Function NumPhrase(ByVal Value As ULong, ByVal IsMale As Boolean) As String
        If Value = 0 Then
            Return "Ноль"
        End If
        ' Entries 1 and 2 are stems, and EndDek1 adds the gender ending (один/одна, два/две).
        ' Every non-empty entry starts with a space.
        Dim Digits(19) As String
        Digits(0) = ""
        Digits(1) = " од"
        Digits(2) = " дв"
        Digits(3) = " три"
        Digits(4) = " четыре"
        Digits(5) = " пять"
        Digits(6) = " шесть"
        Digits(7) = " семь"
        Digits(8) = " восемь"
        Digits(9) = " девять"
        Digits(10) = " десять"
        Digits(11) = " одиннадцать"
        Digits(12) = " двенадцать"
        Digits(13) = " тринадцать"
        Digits(14) = " четырнадцать"
        Digits(15) = " пятнадцать"
        Digits(16) = " шестнадцать"
        Digits(17) = " семнадцать"
        Digits(18) = " восемнадцать"
        Digits(19) = " девятнадцать"

        Dim Dek(9) As String
        Dek(0) = ""
        Dek(1) = ""
        Dek(2) = " двадцать"
        Dek(3) = " тридцать"
        Dek(4) = " сорок"
        Dek(5) = " пятьдесят"
        Dek(6) = " шестьдесят"
        Dek(7) = " семьдесят"
        Dek(8) = " восемьдесят"
        Dek(9) = " девяносто"

        Dim Hang(9) As String
        Hang(0) = ""
        Hang(1) = " сто"
        Hang(2) = " двести"
        Hang(3) = " триста"
        Hang(4) = " четыреста"
        Hang(5) = " пятьсот"
        Hang(6) = " шестьсот"
        Hang(7) = " семьсот"
        Hang(8) = " восемьсот"
        Hang(9) = " девятьсот"

        'Здесь все разряды
        Dim Razr(7) As String
        ' Indexed by group number: 1 is units with no scale word and 2 is thousands. A ULong has
        ' at most seven three-digit groups, so part never exceeds 7.
        Razr(0) = ""
        Razr(1) = ""
        Razr(2) = " тысяч"
        Razr(3) = " миллион"
        Razr(4) = " миллиард"
        Razr(5) = " триллион"
        Razr(6) = " квадрилион"
        Razr(7) = " квинтилион"

        'Ну и конечно - сама строка
        Dim s As String = ""
        'Номер разряда
        Dim part As Byte = 1
        'Часть числа до тысячи
        Dim ns As UInt16
        'Единицы, десятки, сотни
        Dim units As Byte
        Dim tens As Byte
        Dim hundreds As Byte
        Dim b As Boolean
        'Число разбито на части по одной тысяче
        While Value > 0
            ns = CUShort(Value Mod 1000)
            Value = CULng((Value - ns) / 1000)
            ' An all-zero group adds nothing, so 1000000 reads "Один миллион" with no "тысяч".
            ' part still advances.
            If ns > 0 Then
                'Берём сотни, единицы, десятки
                hundreds = CByte((ns - ns Mod 100) / 100)
                units = CByte(ns Mod 10)
                tens = CByte((ns - hundreds * 100 - units) / 10)
                'Пишем прописью
                'Формируем пока что младший разряд:
                If tens = 1 Then
                    units = CByte(units + 10)
                End If
                'Проверим, нужно ли нам определять род "мужской"

                If part > 2 OrElse (part = 1 AndAlso IsMale = True) Then
                    b = True
                Else
                    b = False
                End If
                'Собираем часть
                s = Hang(hundreds) & Dek(tens) & Digits(units) & EndDek1(units, b) & Razr(part) & EndTh(part, units) & s
            End If
            part = CByte(part + 1)
        End While
        'Чтобы Первая НАПИСАНА была с заглавной
        s = s.Substring(1, 1).ToUpper & s.Substring(2)
        Return s
    End Function

    ''' <summary>
    ''' Собираем денежную сумма прописью
    ''' </summary>
    ''' <param name="money">Сумма</param>
    ''' <param name="word1">Единствественное число: рубль, доллар и пр.</param>
    ''' <param name="word234">Если заканчивается на 2, 3 или 4</param>
    ''' <param name="wordmore">Больше 4-х</param>
    ''' <param name="sword1">копейка, цент и пр.</param>
    ''' <param name="sword234">Если заканчивается на 2, 3 или 4</param>
    ''' <param name="swordmore">Больше 4-х</param>
    Private Function CurPhrase(ByVal money As Decimal, ByVal word1 As String, _
    ByVal word234 As String, ByVal wordmore As String, ByVal sword1 As String, _
    ByVal sword234 As String, ByVal swordmore As String) As String
        Dim s As String = ""
        'Значение денег
        money = Decimal.Round(money, 2)
        '
        'Целая часть - наши деньги. На сколько  это деньги из 1,2,5?
        '
        Dim d As Decimal = Decimal.Truncate(money)
        Dim nn As Byte
        Dim i As ULong
        '
        'Проверим, на сколько заканчивается сумма (1,2,3 или более)
        i = CULng(d)
        ' The whole part is always masculine (один, два), matching рубль and доллар.
        s = NumPhrase(i, True) & " "
        ' 11–19 take wordmore; otherwise the last digit decides. For example, 121 gives рубль, 112
        ' gives рублей and 3 gives рубля.
        nn = CByte(i Mod 100)
        If nn > 19 Then
            nn = nn Mod 10
        End If
        Select Case nn
            Case 1 : s = s & word1
            Case 2 To 4 : s = s & word234
            Case Else : s = s & wordmore
        End Select
        '
        'Теперь сами копейки
        '
        nn = Decimal.ToByte((money - d) * 100)
        '
        s &= " " & IIf(nn < 10, "0", "") & nn.ToString & " "
        If nn > 19 Then
            nn = nn Mod 10
        End If
        Select Case nn
            Case 1 : s = s & sword1
            Case 2 To 4 : s = s & sword234
            Case Else : s = s & swordmore
        End Select
        Return s
    End Function

    ''' <summary>
    ''' Собираем имя числа-разряда прописью 
    ''' (тысяча/тысячи/тысяч, миллион/миллиона/миллионов)
    ''' </summary>
    Private Function EndTh(ByVal ThNum As Byte, ByVal Dek As Byte) As String
        ' Dek is the units index after the teen shift. For thousands, 1 gives тысяча, 2–4 give
        ' тысячи and anything else gives тысяч. For higher scales, 1 gives миллион, 2–4 give
        ' миллиона, and 0 or over 4 give миллионов.
        Dim dek24 As Boolean = Dek >= 2 AndAlso Dek <= 4
        Dim dekMany As Boolean = Dek > 4 OrElse Dek = 0

        If (ThNum > 2) AndAlso (dek24 = True) OrElse _
            (ThNum = 2) AndAlso (Dek = 1) Then
            Return "а"
        End If

        If ThNum > 2 Then
            If dekMany Then
                Return "ов"
            End If
        End If

        If ThNum = 2 Then
            If dek24 Then
                Return "и"
            End If
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Окончание для единиц 1 и 2 в зависимости от рода
    ''' (один/одна, два/две)
    ''' </summary>
    ''' <param name="IsMale">Род </param>
    Private Function EndDek1(ByVal Dek As Byte, ByVal IsMale As Boolean) As String
        ' Only 1 and 2 change with gender; 0, 3–9 and 11–19 get no ending.
        If Dek > 2 OrElse Dek = 0 Then
            Return ""
        End If
        If Dek = 1 Then
            If IsMale Then
                Return "ин"
            Else
                Return "на"
            End If
        Else
            If IsMale Then
                Return "а"
            Else
                Return "е"
            End If
        End If
    End Function

#End Region

End Module
End Namespace
