Imports Xunit
Imports EngageAPI.DataControls

' The engine holds one project at a time, so the classes here take turns with it.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class EngageBindingTests
    ' A message box (Mono disables the form under it) leaves the drop-downs' items as they were, and
    ' a drop-down not yet given its list takes it in its stride.
    <Fact>
    Public Sub DropDownsKeepTheirItemsUnderAMessageBox()
        Dim Project As EngageAPI.BuildingProject = BoundControlsTests.NewProject()
        Using Host As New Form
            Dim Specs As New EngageAPI.UserControls.Ctrl_BuildingSpecifications(Project)
            Host.Controls.Add(Specs)
            Host.Controls.Add(New EngageComboBox)
            Host.Show()
            DirectCast(Specs.Controls.Find("cmbLocation", True)(0), EngageComboBox).SelectedIndex = 3
            ' What Mono does to the form while a message box is up.
            Host.Enabled = False
            Host.Enabled = True
            Assert.Equal(3, Project.Specifications.ListLocation.SelectedIndex)
        End Using
    End Sub

    ' Each tower-fan motor picked in the list keeps the horsepower and count typed for it.
    <Fact>
    Public Sub TowerFanMotorsKeepTheirOwnEntries()
        BoundControlsTests.NewProject()
        Using Host As New Form
            Dim Fans As New EngageAPI.UserControls.Ctrl_HVM_VSDTowerFans()
            Host.Controls.Add(Fans)
            Host.Show()
            Dim Motor As ComboBox = DirectCast(Fans.Controls.Find("cmbMotorIndex", True)(0), ComboBox)
            Dim HP As EngageTextBox = DirectCast(Fans.Controls.Find("txtMotorHP", True)(0), EngageTextBox)
            BoundControlsTests.TypeInto(Fans, "txtMotorHP", "25")
            Dim First As EngageAPI.Data.DataItem = HP.EngageDataSource
            Motor.SelectedIndex = 1
            BoundControlsTests.TypeInto(Fans, "txtMotorHP", "15")
            Assert.Equal(25.0!, CSng(First.Value))
            Assert.Equal(15.0!, CSng(HP.EngageDataSource.Value))
        End Using
    End Sub

    ' The chiller-drive page built again (Back from the results) keeps the chillers entered on it.
    <Fact>
    Public Sub ChillerDrivePageBuiltAgainKeepsItsChillers()
        Dim Project As EngageAPI.BuildingProject = BoundControlsTests.NewProject()
        Using Host As New Form
            Dim Page As New EngageAPI.UserControls.Ctrl_HVC_HEChillersVSD(Project)
            Host.Controls.Add(Page)
            Host.Show()
            BoundControlsTests.TypeInto(Page, "tbMsrChillerCount", "2")
            Host.Controls.Remove(Page)
            Host.Controls.Add(New EngageAPI.UserControls.Ctrl_HVC_HEChillersVSD(Project))
        End Using
        Dim Chillers As New EngageAPI.Measures.HVC_HEChillersVSD(Project)
        Assert.Equal(1, Chillers.LstBaseChillerType.SelectedItem.iValue)
        Assert.Equal(2, CInt(Chillers.IntMsrChillerCount.Value))
    End Sub

    ' A box that shows fewer decimals than its value keeps the value when focus passes through it
    ' untouched, and still writes what the user types, even the text it shows.
    <Fact>
    Public Sub UntouchedBoxKeepsItsDecimalsAndTypedTextIsWritten()
        BoundControlsTests.NewProject()
        Using Host As New Form
            Dim Econ As New EngageAPI.UserControls.Ctrl_HVM_AirSideEcon()
            Host.Controls.Add(Econ)
            Host.Show()
            Dim Tons As EngageTextBox = DirectCast(Econ.Controls.Find("tbAreaServed", True)(0), EngageTextBox)
            Dim Validating As Reflection.MethodInfo = GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            BoundControlsTests.TypeInto(Econ, "tbAreaServed", "12.5")
            Validating.Invoke(Tons, New Object() {New System.ComponentModel.CancelEventArgs})
            Assert.Equal(12.5!, CSng(Tons.EngageDataSource.Value))
            Tons.Text = "13"
            Tons.Modified = True
            Validating.Invoke(Tons, New Object() {New System.ComponentModel.CancelEventArgs})
            Assert.Equal(13.0!, CSng(Tons.EngageDataSource.Value))
        End Using
    End Sub
End Class
