''' <summary>
''' Checks the year and period choices of the first window, and that the current month is
''' preselected.
''' </summary>
Public Class ArranqueTests

    <Fact>
    Public Sub Form1_OfreceEjerciciosYPeriodos()
        Using ventana = AbrirForm1()
            Assert.Equal({"2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025"}, ventana.ComboBox1.Items.Cast(Of String)())
            Assert.Equal({"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "0A"}, ventana.ComboBox2.Items.Cast(Of String)())
            ' The index is zero-based, so in March, Now.Month 3 selects index 2, "03".
            Assert.Equal(Now.Month - 1, ventana.ComboBox2.SelectedIndex)
        End Using
    End Sub
End Class
