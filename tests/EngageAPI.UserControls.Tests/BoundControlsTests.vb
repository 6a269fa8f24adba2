Imports Xunit
Imports EngageAPI.DataControls

''' <summary>
''' NewProject and TypeInto are shared helpers, also used by the other control test classes.
''' </summary>
Public Class BoundControlsTests
    ' A project opened in the engine in a fresh folder.
    Friend Shared Function NewProject() As EngageAPI.BuildingProject
        ' A random folder under the temp path gives each call its own project tree, and the
        ' "Bound" folder is made before InitBuildingProject("Bound") opens it.
        Dim Root As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(IO.Path.Combine(Root, "Projects", "Bound"))
        Dim Project As New EngageAPI.BuildingProject("Engage-SPC 2008", Root, IO.Path.Combine(Root, "Projects"))
        Project.InitBuildingProject("Bound")
        Return Project
    End Function

    ' Types into the named text box on the form and presses Enter, the box's own commit path.
    Friend Shared Sub TypeInto(ByVal Host As Control, ByVal Name As String, ByVal Text As String)
        ' Find searches nested controls too; indexing (0) throws if no control has that name.
        Dim Box As EngageTextBox = DirectCast(Host.Controls.Find(Name, True)(0), EngageTextBox)
        Box.Text = Text
        ' OnKeyPress is protected, so it is reached by reflection; a carriage return acts as
        ' Enter.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(Box, New Object() {New KeyPressEventArgs(ControlChars.Cr)})
    End Sub

    <Fact>
    Public Sub StageAndMeasureControlsWriteTheirValuesIntoTheProject()
        Dim Project As EngageAPI.BuildingProject = NewProject()
        Using Host As New Form
            Dim Specs As New EngageAPI.UserControls.Ctrl_BuildingSpecifications(Project)
            Dim Roof As New EngageAPI.UserControls.Ctrl_BDE_CoolRoof(Project)
            ' Roof sits below Specs so the two pages don't overlap on the form.
            Roof.Top = Specs.Bottom
            Host.Controls.AddRange(New Control() {Specs, Roof})
            Host.Show()

            TypeInto(Specs, "txtProjectName", "Main Street Office")
            TypeInto(Roof, "tbRoofArea", "7500")

            ' The project name is reloaded from its data source, so the assertion checks the
            ' stored value.
            Project.Specifications.StrProjectName.LoadDataSource()
            Assert.Equal("Main Street Office", Project.Specifications.StrProjectName.Value)
            ' A fresh BDE_CoolRoof reads the roof area back from the project, so 7500 shows the
            ' control wrote it there.
            Assert.Equal(7500.0!, CSng(New EngageAPI.Measures.BDE_CoolRoof(Project).FltRoofArea.Value))
        End Using
    End Sub
End Class
