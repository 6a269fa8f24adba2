' Lists the prescribed measures of one measure type that the default utility allows, and shows the
' chosen measure's description in the browser pane. DoQuestion loads the database rows into
' MeasureList and fills the combo box after a placeholder entry. It then shows the form modally.
' Selection changes map the combo index back into MeasureList through GetMeasureInfo, offset by
' one for the placeholder.
Option Strict Off
Option Explicit On
Friend Class PrescribedListDialog
	Inherits System.Windows.Forms.Form
    Private CurInfo As PrescribedMeasure
    Private MeasureList As ArrayList

    Private Sub PrescribedListDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        Me.Icon = frmStartScreen.DefInstance.Icon
        Me.Text = "CALRENEX"
        PositionForm(Me, True)
    End Sub

	Public Function DoQuestion(ByVal iType As MeasureType) As MsgBoxResult
        Dim rs As ADODB.Recordset
        Dim i As Integer
        Dim gpx As System.Drawing.Graphics
        Dim widestItem As Long
        Dim MeasureInfo As PrescribedMeasureInfo
        Dim UtilFilter As String

        ' Utilities other than the three listed get no allow-flag clause, so every measure of the
        ' type is listed.
        Select Case iDefaultUtility
            Case Utility.PGE
                UtilFilter = " AND AllowPGE=TRUE"
            Case Utility.BELRAVEL
                UtilFilter = " AND AllowBELRAVEL=TRUE"
            Case Utility.SDGE
                UtilFilter = " AND AllowSDGE=TRUE"
            Case Else
                UtilFilter = ""
        End Select

        rs = WorkingDatabase.Execute("SELECT * FROM PrescribedMeasureInformation WHERE MeasureTypeID=" & CStr(iType) & UtilFilter & " ORDER BY MeasureID")

        MeasureList = New ArrayList

        Do Until rs.EOF
            MeasureInfo = New PrescribedMeasureInfo
            MeasureInfo.MeasureTypeID = rs.Fields("MeasureTypeID").Value
            MeasureInfo.ID = rs.Fields("ID").Value
            ' The display name joins the measure code and name, for example "12: Lighting"; only
            ' this joined text reaches the combo box.
            MeasureInfo.Name = rs.Fields("MeasureID").Value & ": " & rs.Fields("MeasureName").Value
            MeasureInfo.Description = rs.Fields("MeasureDescription").Value
            MeasureInfo.UnitDesc = rs.Fields("Unit").Value
            MeasureInfo.UnitPrice = rs.Fields("Incentive").Value

            MeasureList.Add(MeasureInfo)

            rs.MoveNext()
        Loop

        rs.Close()

        cmbEquipment.Items.Clear()

        ' The placeholder holds index 0, so combo index i corresponds to MeasureList item i-1.
        cmbEquipment.Items.Add("<Select a Measure>")
        For i = 0 To MeasureList.Count - 1
            Me.cmbEquipment.Items.Add(MeasureList.Item(i).Name)
        Next

        cmbEquipment.SelectedIndex = 0

        gpx = cmbEquipment.CreateGraphics

        ' The width starts at the box's own width and takes the maximum measured text width, so
        ' the dropdown is never narrower than the box.
        widestItem = (cmbEquipment.Size.Width)
        For i = 0 To cmbEquipment.Items.Count - 1
            widestItem = Math.Max(CSng(widestItem), gpx.MeasureString(cmbEquipment.Items.Item(i), cmbEquipment.Font).Width)
        Next
        cmbEquipment.DropDownWidth = widestItem

        gpx.Dispose()

        wbDescription.DocumentText = ""
        Me.Refresh()
        cmbEquipment.Select()

        DoQuestion = Me.ShowDialog()
    End Function

    Private Function GetMeasureInfo(ByVal measureIdx As Short) As PrescribedMeasureInfo
        ' Index 0 is the placeholder and has no measure behind it.
        If measureIdx = 0 Then
            GetMeasureInfo = Nothing
        Else
            GetMeasureInfo = MeasureList(measureIdx - 1)
        End If
    End Function

    Private Sub cmbEquipment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEquipment.SelectedIndexChanged
        Dim measureInfo As PrescribedMeasureInfo
        Dim descr As String

        ' This guard keeps the placeholder from reaching the Description read, since
        ' GetMeasureInfo returns Nothing for it.
        If cmbEquipment.SelectedIndex > 0 Then
            measureInfo = GetMeasureInfo(cmbEquipment.SelectedIndex)
            descr = measureInfo.Description
        Else
            descr = ""
        End If

        Me.wbDescription.DocumentText = descr
    End Sub
End Class
