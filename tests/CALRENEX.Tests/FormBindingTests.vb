Imports Xunit
Imports CALRENEX
Imports CALRENEX.GlobalVars
Imports CALRENEX.DatabaseFuncs

Public Class FormBindingTests
    ' Types into a box of the form and leaves it (its Validating runs, where the bindings write).
    Private Shared Sub TypeInto(ByVal Box As TextBox, ByVal Text As String)
        Box.Text = Text
        GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(Box, New Object() {New ComponentModel.CancelEventArgs})
    End Sub

    Private Shared Function NewMeasure(ByVal sTable As String, ByVal iType As MeasureType) As Short
        TestDatabases.Start()
        Dim iMeas As Short = CreateNewEmptyMeasure(0)
        CreateMeasureEntry(iMeas, sTable, iType, CalcMethod.METHOD_MEASURED_SAVINGS)
        SetMeasureType(iMeas, iType)
        Return iMeas
    End Function

    ' Rapid-close doors: the width typed and the device chosen for each doorway type stay with it when the user switches between them.
    <Fact>
    Public Sub DoorwayTypesKeepTheirOwnEntries()
        Dim iMeas As Short = NewMeasure("RCDoorMeasure", MeasureType.TYPE_RAPID_CLOSE_DOORS)
        Dim m As New RCDoorsMeasure.RapidCloseDoorMeasure
        m.NumDoorTypes = 2
        m.SaveToDB(iMeas, WorkingDatabase)
        Dim f As RCDoors2 = RCDoors2.DefInstance
        f.Show()
        f.DoFormDisplay(1, 1, 1, iMeas, True)
        TypeInto(f.txtWidth, "8")
        f.cmbDoorDevice.SelectedIndex = 1
        f.cmbLineItem.SelectedIndex = 1
        TypeInto(f.txtWidth, "12")
        f.cmbLineItem.SelectedIndex = 0
        Dim sShown As String = f.txtWidth.Text & " " & f.cmbDoorDevice.SelectedIndex
        f.Close()
        Assert.Equal("8 1", sShown)
    End Sub

    ' Measured air compressors: the nameplate data typed for each compressor stays with it when the page moves to the next.
    <Fact>
    Public Sub CompressorsKeepTheirOwnNameplateData()
        Dim iMeas As Short = NewMeasure("AirCompressorMeasure", MeasureType.TYPE_AIR_COMP)
        Dim m As New AirCompressorMeasure
        m.Site.NumCompressors = 2
        m.SaveToDB(iMeas, WorkingDatabase)
        Dim f As frmAirComp04_2 = frmAirComp04_2.DefInstance
        f.IsExisting = True
        f.CompressorNum = 1
        f.DoFormDisplay(1, 1, 1, iMeas)
        TypeInto(f.txtManufacturer, "First")
        f.CompressorNum = 2
        TypeInto(f.txtManufacturer, "Second")
        f.CompressorNum = 1
        Dim sShown As String = f.txtManufacturer.Text
        f.Close()
        Assert.Equal("First", sShown)
    End Sub

    ' Measured air compressors: the operating-mode name typed for each day type stays with it when the user switches day types.
    <Fact>
    Public Sub DayTypesKeepTheirOwnModeNames()
        Dim iMeas As Short = NewMeasure("AirCompressorMeasure", MeasureType.TYPE_AIR_COMP)
        Dim m As New AirCompressorMeasure
        m.NumDayTypes = 2
        m.SaveToDB(iMeas, WorkingDatabase)
        Dim f As frmAirComp04_4 = frmAirComp04_4.DefInstance
        f.Show()
        f.DoFormDisplay(1, 1, 1, iMeas)
        TypeInto(f.txtModeName, "Weekday")
        f.cmbCurDay.SelectedIndex = 1
        TypeInto(f.txtModeName, "Weekend")
        f.cmbCurDay.SelectedIndex = 0
        Dim sShown As String = f.txtModeName.Text
        f.Close()
        Assert.Equal("Weekday", sShown)
    End Sub
End Class
