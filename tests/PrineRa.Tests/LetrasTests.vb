' ClaseGen2.Letras writes an invoice's amount in words (the "SON :" line of every printed sale).
Public Class LetrasTests

    <Fact>
    Public Sub EnterosYDecimales()
        ' Whole amounts still print 00 cents, and two spaces come before CON.
        Assert.Equal("doscientos cuarenta y cinco  CON 00/100 SOLES", PrineRa.ClaseGen2.Letras("245"))
        Assert.Equal("un mil doscientos treinta y cuatro  CON 56/100 SOLES", PrineRa.ClaseGen2.Letras("1234.56"))
        Assert.Equal("cinco  CON 50/100 SOLES", PrineRa.ClaseGen2.Letras("5.5"))
        ' For 5.125 the cents read 12, so the third decimal does not raise them. A single decimal,
        ' as in 5.5, is padded to 50.
        Assert.Equal("cinco  CON 12/100 SOLES", PrineRa.ClaseGen2.Letras("5.125"))
        Assert.Equal("dieciseis  CON 00/100 SOLES", PrineRa.ClaseGen2.Letras("16"))
    End Sub

    <Fact>
    Public Sub CienFrenteACiento()
        ' Exactly 100 reads "cien", while 105 reads "ciento cinco".
        Assert.Equal("cien  CON 00/100 SOLES", PrineRa.ClaseGen2.Letras("100"))
        Assert.Equal("ciento cinco  CON 00/100 SOLES", PrineRa.ClaseGen2.Letras("105"))
    End Sub

    <Fact>
    Public Sub MilesYMillones()
        ' 21000 reads "veinte y un mil".
        Assert.Equal("veinte y un mil  CON 00/100 SOLES", PrineRa.ClaseGen2.Letras("21000"))
        Assert.Equal("diez mil cinco  CON 00/100 SOLES", PrineRa.ClaseGen2.Letras("10005"))
        ' "millón" is used for one million and "millones" for more.
        Assert.Equal("un millón quinientos mil  CON 00/100 SOLES", PrineRa.ClaseGen2.Letras("1500000"))
        Assert.Equal("un millón quinientos  CON 00/100 SOLES", PrineRa.ClaseGen2.Letras("1000500"))
        Assert.Equal("un millón  CON 00/100 SOLES", PrineRa.ClaseGen2.Letras("1000000"))
        Assert.Equal("dos millones  CON 00/100 SOLES", PrineRa.ClaseGen2.Letras("2000000"))
    End Sub

    <Fact>
    Public Sub NegativoYCero()
        Assert.Equal("menos quince  CON 00/100 SOLES", PrineRa.ClaseGen2.Letras("-15"))
        ' A zero whole part reads "CERO" with a single space before CON, even when there are
        ' cents.
        Assert.Equal("CERO CON 00/100 SOLES", PrineRa.ClaseGen2.Letras("0"))
        Assert.Equal("CERO CON 50/100 SOLES", PrineRa.ClaseGen2.Letras("0.50"))
    End Sub

    <Fact>
    Public Sub PorEncimaDelLimite()
        Assert.Equal("novecientos noventa y nueve millones novecientos noventa y nueve mil novecientos noventa y nueve  CON 00/100 SOLES", PrineRa.ClaseGen2.Letras("999999999"))
        ' 999999999 is the largest amount written out; one billion returns Nothing.
        Assert.Null(PrineRa.ClaseGen2.Letras("1000000000"))
    End Sub

End Class
