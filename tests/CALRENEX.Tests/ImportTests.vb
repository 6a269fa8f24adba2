Imports System.IO
Imports Xunit
Imports CALRENEX

Public Class ImportTests
    ' File > Import lists a file's calculator measures (kept under project 0) with their type.
    <Fact>
    Public Sub CalculatorMeasureIsListed()
        TestDatabases.Start()
        Dim sFile As String = "/tmp/CALRENEX.Tests/DB/ImportList.mdb"
        File.Copy(TestDatabases.OutDir & "CCT2012/DB/Blank2012.MDB", sFile, True)
        Dim conn As New ADODB.Connection
        DatabaseFuncs.OpenDatabase(conn, sFile)
        Dim keep As ADODB.Connection = GlobalVars.FinalDatabase
        GlobalVars.FinalDatabase = conn
        Dim id As Short = DatabaseFuncs.CreateNewEmptyMeasure(0)
        GlobalVars.FinalDatabase = keep
        conn.Execute("UPDATE Measure SET Name='Listed Calc', MeasureTypeID=" & CInt(GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION) & " WHERE ID=" & id)
        conn.Close()
        Dim f As New frmImport
        ' The user picks the file in the open-file dialog.
        Dim dlg As FileDialog = f.GetType().GetProperty("CD", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
        Dim Field As Func(Of String, Object) = Function(s) GetType(FileDialog).GetField(s, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg)
        Using t As New Timer With {.Interval = 300, .Enabled = True}
            AddHandler t.Tick, Sub()
                                   If Not DirectCast(Field("form"), Form).Visible Then Return
                                   DirectCast(Field("fileNameComboBox"), ComboBox).Text = sFile
                                   DirectCast(Field("openSaveButton"), Button).PerformClick()
                               End Sub
            Assert.True(f.getImportFile())
        End Using
        Assert.Contains("Listed Calc - " & DatabaseFuncs.MeasureTypeIDToStr(GlobalVars.MeasureType.TYPE_DRIP_IRRIGATION) & " - 2012", f.lstImport.Items.Cast(Of String))
    End Sub
End Class
