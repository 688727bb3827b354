Imports Xunit

Public Class IbanTests
    <Fact>
    Public Sub ValidIbansPass()
        ' Lower case and spaces are accepted.
        Assert.True(IbanValidator.IsValidIban("it60 x054 2811 1010 0000 0123 456"))
        Assert.True(IbanValidator.IsValidIban("DE89370400440532013000"))
    End Sub

    <Fact>
    Public Sub WrongCheckDigitsFail()
        ' Same account as the first valid Italian one; only the check digits change, from 60 to
        ' 61.
        Assert.False(IbanValidator.IsValidIban("IT61X0542811101000000123456"))
    End Sub

    <Fact>
    Public Sub LengthOutsideFifteenToThirtyFourFails()
        ' Both carry right check digits: only their length (14 and 35) makes them invalid.
        Assert.False(IbanValidator.IsValidIban("NO698601111794"))
        Assert.False(IbanValidator.IsValidIban("IT43X000000000011111111111111111111"))
    End Sub

    <Fact>
    Public Sub CharacterOutsideLettersAndDigitsFails()
        ' A hyphen takes the place of one digit, leaving the length unchanged.
        Assert.False(IbanValidator.IsValidIban("IT60X0542811101000000123-56"))
    End Sub

    <Fact>
    Public Sub EmptyAndNothingFail()
        Assert.False(IbanValidator.IsValidIban(""))
        ' Nothing gives False rather than an exception.
        Assert.False(IbanValidator.IsValidIban(Nothing))
    End Sub
End Class
