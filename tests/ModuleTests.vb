Public Class ModuleTests

    <Fact>
    Public Sub Readings_file_loads_newest_first_and_counts()
        NewStartPath()
        WriteReadings("D1", "2026-12-14,120,1,8:05,A", "2026-12-13,95,0,21:30,M")
        show_Glucose_Data(pbs_StartPath & "\Data\D1.dba")
        Assert.Equal(2, pbs_Last_data_cnt)
        Assert.Equal("2026-12-14", pbs_gluc_T_data(0, 0))
        Assert.Equal("M", pbs_gluc_T_data(1, 4))
    End Sub

    <Fact>
    Public Sub Bits_convert_both_ways()
        Assert.Equal("1011", Hex_bin_CV("B"))
        Assert.Equal(11L, Bin_Hex_CV(CLng("1011")))
    End Sub

End Class
