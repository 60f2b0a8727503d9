''' <summary>What the nursing screens (P7) read of the main window besides the ward patient (MainForm.P9): the shift.</summary>
Partial Public Class MainForm
    Public cmbNShift As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}

    ''' <summary>Fills, once, the shift and the admitted patient of the chart and day.</summary>
    Public Function WardLoaded() As MainForm
        If cmbNShift.Items.Count > 0 Then Return Me
        cmbNShift.Items.AddRange({"D 데이", "E 이브닝", "N 나이트"}) : cmbNShift.SelectedIndex = 0
        LoadWardPatient()
        Return Me
    End Function
End Class
