Imports HGM9X00
Imports StandIns

''' <summary>The AIN8 pages (Frm_AIN8_Minitor, Frm_EXPSensorAIN8, Frm_curve8) and the editor EditConfig_.</summary>
Public Class Frm_AIN8Tests

    <Fact>
    Public Sub EditConfig_RaisesCValueChangeOnTheUsersChange_AndKeepsCValueWithinItsLimits()
        Using ec As New HGM9X00.UserControl.EditConfig_
            ec.CNTScale = 10
            ec.CNumPoint = 1
            ec.CTrackMax = 200
            ec.CTrackMin = 1
            Dim raised As Integer = 0
            AddHandler ec.CValueChange, Sub(s, e) raised += 1
            ec.CValue = 500
            Assert.Equal(200L, ec.CValue)
            ec.CValue = 0
            Assert.Equal(1L, ec.CValue)
            Assert.Equal(0, raised)
            ec.NumericUpDown1.Value = 5.5D
            Assert.Equal(55L, ec.CValue)
            Assert.Equal(55, ec.TrackBar1.Value)
            ec.TrackBar1.Value = 7
            Assert.Equal(7L, ec.CValue)
            Assert.Equal(0.7D, ec.NumericUpDown1.Value)
            Assert.Equal(2, raised)
            ec.CTrackMax = 5
            Assert.Equal(5L, ec.CValue)
            Assert.Equal(2, raised)
        End Using
    End Sub

End Class
