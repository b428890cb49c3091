''' <summary>
''' Plain editor of the Universal Modbus preset "OWN MODBUS DEFINITION": one row per field of
''' UniversalInverterModbusStructure (FORMAT 0 = I16, 1 = U16, 2 = I32, 3 = U32; MULTI divides the
''' raw value), one column per inverter 1 to 3. Save stores the preset with SpeichereModbusPreset.
''' </summary>
Public Class FRM_ModbusPreset
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tabelle As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Friend WithEvents ButtonSAVE As New Button With {.Dock = DockStyle.Bottom, .Height = 60, .Text = "Save", .BackColor = Color.MediumSeaGreen, .ForeColor = Color.White}

    Public Sub New()
        Text = "Universal Modbus Parameter"
        ClientSize = New Size(1280, 720)
        StartPosition = FormStartPosition.CenterScreen
        Font = New Font("Microsoft YaHei UI", 14)
        Controls.Add(Tabelle)
        Controls.Add(ButtonSAVE)
        Tabelle.Columns.Add("Feld", "")
        Tabelle.Columns(0).ReadOnly = True
        For i = 1 To 3
            Tabelle.Columns.Add("WR" & i, "Inverter " & i)
        Next
    End Sub

    Private Sub FRM_ModbusPreset_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Tabelle.Rows.Clear()
        For Each Feld In GetType(UniversalInverterModbusStructure).GetFields()
            Tabelle.Rows.Add(Feld.Name, Feld.GetValue(UniversalInverterModbus(1)), Feld.GetValue(UniversalInverterModbus(2)), Feld.GetValue(UniversalInverterModbus(3)))
        Next
    End Sub

    Private Sub ButtonSAVE_Click(sender As Object, e As EventArgs) Handles ButtonSAVE.Click
        TouchBeep()
        For Each Zeile As DataGridViewRow In Tabelle.Rows
            Dim Feld = GetType(UniversalInverterModbusStructure).GetField(Zeile.Cells(0).Value)
            For i = 1 To 3
                ' Boxed as ValueType, not Object, so that SetValue changes this copy, which is then put back.
                Dim Wert As ValueType = UniversalInverterModbus(i)
                Feld.SetValue(Wert, Convert.ChangeType(Zeile.Cells(i).Value, Feld.FieldType))
                UniversalInverterModbus(i) = Wert
            Next
        Next
        SpeichereModbusPreset("OWN MODBUS DEFINITION")
        Me.Close()
    End Sub
End Class
