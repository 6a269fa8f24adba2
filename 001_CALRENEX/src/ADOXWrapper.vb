' Brings the schema of the database behind one ADO connection in line with a model database behind
' another, using ADOX catalogs. UpdateTables walks each user table of the model and creates any
' that are missing from the target. It then passes each matching pair of tables to AddFields,
' AddIndexes, RemoveIndexes and RemoveFields, in that order. New columns therefore exist before
' the indexes that name them are built, and obsolete indexes are dropped before the columns they
' may cover. Tables, columns and indexes are matched by name, ignoring letter case, and afterwards
' the default of Measure.DEEREligible is set to 1.
Imports System.IO

Module ADOXWrapper
    ''' <summary>
    ''' Returns True when the whole walk finishes and False when the inner block throws. An
    ''' exception outside that block leaves the result at its default of False. In every case the
    ''' Measure.DEEREligible default is attempted afterwards.
    ''' </summary>
    Public Function UpdateTables(ByRef connDB As ADODB.Connection, ByRef connModel As ADODB.Connection) As Boolean
        Try
            Dim sFilePath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles)

            'Make sure the ADOX DLL is registered.
            sFilePath = Path.Combine(sFilePath, "System\ado\msadox.dll")
            'Unregister and reregister the dll just to be safe that its registered correctly.
            'The error in this area is probably that the dll wasn't registered correctly.
            Try
                ' Creating a catalog here only probes whether ADOX can be instantiated. If it
                ' throws, the DLL under the common program files folder is unregistered and
                ' registered again before the real work starts.
                Dim catDB As New ADOX.Catalog()

                catDB = Nothing

            Catch ex As Exception
                UnRegisterDLLServer(sFilePath)
                RegisterDLLServer(sFilePath)
            End Try

            Try

                Dim catDB As New ADOX.Catalog
                Dim catModel As New ADOX.Catalog
                With catDB
                    .ActiveConnection = connDB
                    With catModel
                        .ActiveConnection = connModel
                        For Each objMD As ADOX.Table In catModel.Tables
                            With objMD
                                ' Only catalog entries of type "TABLE" are synced, so views and
                                ' system tables in the model are skipped.
                                If .Type = "TABLE" Then
                                    'If Table Doesn't Exist...Create It
                                    If ExistsTable(.Name, catDB) = False Then
                                        ' A new table is created with just the model's first
                                        ' column, and AddFields appends the rest once the table is
                                        ' in the catalog. For example, a model table with columns
                                        ' A, B and C is created with A, then gains B and C.
                                        Dim tblDB As New ADOX.Table
                                        With tblDB
                                            .Name = objMD.Name
                                            Dim clnDB As New ADOX.Column
                                            With clnDB
                                                .Type = objMD.Columns(0).Type
                                                .Name = objMD.Columns(0).Name
                                                .DefinedSize = objMD.Columns(0).DefinedSize
                                            End With
                                            .Columns.Append(clnDB, ADOX.DataTypeEnum.adVarWChar)

                                        End With
                                        'Appends Table to The Database
                                        catDB.Tables.Append(tblDB)
                                        UpdateTables = True
                                    End If
                                    ' Looks the table up by the model's name, so it works both for
                                    ' a table created just above and for one that already existed.
                                    Dim objDB = catDB.Tables.Item(.Name)
                                    'Adds Any New Fields
                                    If AddFields(objMD, objDB) = True Then

                                    End If
                                    'Adds Any New Indexes

                                    AddIndexes(objMD, objDB)
                                    'Removes Deleted Indexes
                                    RemoveIndexes(objMD, objDB)
                                    'Removes Deleted Fields                            
                                    If RemoveFields(objMD, objDB) = True Then

                                    End If
                                End If
                            End With
                        Next
                    End With
                End With
                catDB = Nothing
                catModel = Nothing
                UpdateTables = True

            Catch ex As Exception
                UpdateTables = False
            End Try


        Catch ex As Exception

        End Try
        ' SetFieldDefault handles its own errors, so a missing Measure table or DEEREligible field
        ' raises nothing here.
        SetFieldDefault(connDB, "Measure", "DEEREligible", 1)
    End Function

    ''' <summary>
    ''' Appends each model column that is absent from the target, copying its name, type, size and
    ''' attributes. Returns True if at least one column was added and False otherwise. A target
    ''' column with the same name is left as it is, even if its type or size differs.
    ''' </summary>
    Private Function AddFields(ByRef tblMD As ADOX.Table, ByRef tblDB As ADOX.Table) As Boolean
        Dim clnDB As New ADOX.Column
        For iMD As Int16 = 0 To tblMD.Columns.Count - 1
            Dim clnMD = tblMD.Columns(iMD)
            With clnMD
                If ExistsColumn(.Name, tblDB) = False Then
                    clnDB = New ADOX.Column
                    With clnDB
                        .Name = clnMD.Name
                        .Type = clnMD.Type
                        .DefinedSize = clnMD.DefinedSize
                        .Attributes = clnMD.Attributes
                    End With
                    tblDB.Columns.Append(clnDB, ADOX.DataTypeEnum.adVarWChar)
                    ' The default is copied only after the append, once the column belongs to the
                    ' target table.
                    If clnMD.Properties("Default") IsNot Nothing Then
                        clnDB.Properties("Default").Value = clnMD.Properties("Default").Value
                    End If

                    AddFields = True
                    clnDB = Nothing
                End If
            End With
            clnMD = Nothing

        Next
    End Function

    ''' <summary>
    ''' Column names are collected first and deleted in a second pass, so the Columns collection is
    ''' not changed while it is being enumerated. Returns True if any target column had no namesake
    ''' in the model and was dropped.
    ''' </summary>
    Private Function RemoveFields(ByRef tblMD As ADOX.Table, ByRef tblDB As ADOX.Table) As Boolean
        Dim clnDB As New ADOX.Column
        Dim bRemove As Boolean
        Dim lstRemove As New List(Of String)
        For Each clnDB In tblDB.Columns
            If ExistsColumn(clnDB.Name, tblMD) = False Then
                lstRemove.Add(clnDB.Name)
                bRemove = True
            End If
        Next
        For Each name In lstRemove
            tblDB.Columns.Delete(name)
        Next

        Return bRemove
    End Function

    ''' <summary>
    ''' Copies each model index that is missing by name from the target, with its flags and column
    ''' names. Those columns must already exist in the target, which UpdateTables ensures by calling
    ''' AddFields first. An existing index with the same name but different columns is not touched.
    ''' </summary>
    Private Function AddIndexes(ByRef tblMD As ADOX.Table, ByRef tblDB As ADOX.Table) As Boolean
        Dim idxDB As New ADOX.Index
        For Each idxMD As ADOX.Index In tblMD.Indexes
            If ExistsIndex(idxMD.Name, tblDB) = False Then
                idxDB = New ADOX.Index
                With idxDB
                    .Name = idxMD.Name
                    .Clustered = idxMD.Clustered
                    .IndexNulls = idxMD.IndexNulls
                    .PrimaryKey = idxMD.PrimaryKey
                    .Unique = idxMD.Unique

                    For Each clnMD As ADOX.Column In idxMD.Columns
                        .Columns.Append(clnMD.Name)
                    Next


                    tblDB.Indexes.Append(idxDB)
                    AddIndexes = True
                    idxDB = Nothing
                End With
            End If
        Next
    End Function

    ''' <summary>
    ''' Uses the same two-pass pattern as RemoveFields. Drops each target index whose name has no
    ''' match in the model and returns True if any was dropped.
    ''' </summary>
    Private Function RemoveIndexes(ByRef tblMD As ADOX.Table, ByRef tblDB As ADOX.Table) As Boolean
        Dim idxDB As New ADOX.Index
        Dim bRemove As Boolean
        Dim lstRemove As New List(Of String)
        For Each idxDB In tblDB.Indexes
            If ExistsIndex(idxDB.Name, tblMD) = False Then
                lstRemove.Add(idxDB.Name)
                bRemove = True

            End If
        Next

        For Each name In lstRemove
            tblDB.Indexes.Delete(name)
        Next

        RemoveIndexes = bRemove
    End Function

    ''' <summary>
    ''' Only entries of type "TABLE" count, so a view named like sName yields False. The comparison
    ''' ignores case, so "measure" matches "Measure".
    ''' </summary>
    Private Function ExistsTable(ByVal sName As String, ByVal catDB As ADOX.Catalog) As Boolean
        For Each objTbl As ADOX.Table In catDB.Tables
            With objTbl
                If .Type = "TABLE" Then
                    If LCase(.Name) = LCase(sName) Then
                        ExistsTable = True
                        Exit For
                    End If
                End If
            End With
        Next

    End Function

    ''' <summary>
    ''' Linear scan that ignores case; a table with no columns yields False.
    ''' </summary>
    Private Function ExistsColumn(ByVal sName As String, ByVal tblDB As ADOX.Table) As Boolean
        For Each objCol As ADOX.Column In tblDB.Columns
            With objCol
                If LCase(.Name) = LCase(sName) Then
                    ExistsColumn = True
                    Exit For
                End If
            End With
        Next
    End Function
    ''' <summary>
    ''' Linear scan that ignores case; a table with no indexes yields False.
    ''' </summary>
    Private Function ExistsIndex(ByVal sName As String, ByVal tblDB As ADOX.Table) As Boolean
        For Each objIdx As ADOX.Index In tblDB.Indexes
            If LCase(objIdx.Name) = LCase(sName) Then
                ExistsIndex = True
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Renames the column through a fresh catalog on the given connection. There is no handler, so
    ''' an unknown table or column name raises to the caller.
    ''' </summary>
    Public Function ModifyColumnName(ByRef connDB As ADODB.Connection, ByRef tblName As String, ByRef tblCol As String, ByRef tblNewCol As String) As Boolean
        Dim catDB As New ADOX.Catalog
        Dim tbl As New ADOX.Table
        With catDB
            .ActiveConnection = connDB
            .Tables(tblName).Columns(tblCol).Name = tblNewCol
            tbl.Columns.Refresh()
        End With

    End Function

    ''' <summary>
    ''' The default is written only when the column exposes a Default property. Any error, such as a
    ''' missing table or field, is swallowed, so the caller gets no sign of failure.
    ''' </summary>
    Public Sub SetFieldDefault(ByRef connDB As ADODB.Connection, ByRef tblName As String, ByRef fldName As String, ByRef defaultValue As Object)
        Dim catDB As New ADOX.Catalog
        Try
            With catDB
                .ActiveConnection = connDB
                With connDB
                    If catDB.Tables(tblName).Columns(fldName).Properties("Default") IsNot Nothing Then
                        catDB.Tables(tblName).Columns(fldName).Properties("Default").Value = defaultValue
                    End If
                End With
            End With
        Catch ex As Exception
        End Try
        catDB = Nothing
    End Sub

End Module
