Public Class StartTests

    <Fact>
    Public Sub TrialStartReadsTheBooksAndCountsTheStart()
        OnUI(Sub()
                 Start("1")
                 Assert.Equal("トビト記", Jbk(1))
                 Assert.Equal("Man", Ebka(15))
                 Assert.Equal("2", Info(10))
             End Sub)
    End Sub

End Class
