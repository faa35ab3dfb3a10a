Public Class MainFormTests

    <Fact>
    Public Sub ChoiceOfSubjectForestryYearAndPeriodIsKeptAndWrittenToВход()
        Using box As New Sandbox(withContracts:=False)
            Dim main = Pr_6OIP_tmp.My.MyProject.Forms.frmГлавная
            main.Show()
            main.cmbox_Субъект.SelectedValue = "42"
            main.cmbox_Лесничество.SelectedValue = "13"
            main.cmbox_ГодR.SelectedItem = "2019"
            main.cmbox_ПериодR.SelectedValue = "1"

            Dim rows = box.Query("SELECT КодСубъектаРФ, КодЛесничества, Год, Период FROM с_Вход").Rows
            Assert.Equal(1, rows.Count)
            Assert.Equal({"42", "13", "2019", "1"}, rows(0).ItemArray.Select(Function(v) v.ToString()).ToArray())
            Assert.Equal({"42", "13", "2019", "1"}, {Параметры.codeSub, Параметры.codeLes, Параметры.codeYear, Параметры.codePeriod})
            Assert.Equal(main.cmbox_Лесничество.Text, Параметры.nameLes)
            Assert.Equal(main.cmbox_Субъект.Text, Параметры.nameSub)

            main.cmbox_Лесничество.SelectedValue = "*"
            Assert.Equal({"*", "(Все)"}, {Параметры.codeLes, Параметры.nameLes})
            Assert.Equal("*", box.Query("SELECT КодЛесничества FROM с_Вход").Rows(0)(0))
            Assert.Empty(box.Messages)
        End Using
    End Sub
End Class
