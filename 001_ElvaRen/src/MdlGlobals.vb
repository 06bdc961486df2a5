' Connection and map-layer settings shared across the application, read from local XML files and
' application settings. The string fields are used as file names under APPLICATION_DIR, and
' SQL_SERVER is overwritten by each set_conn_str call. The set_conn_str overloads build a
' connection string by appending server details to SQL_CON_STRING. The OleDb overload finds the
' server through get_sql_loc, while the SqlClient overload reads it from My.Settings. The layer
' getters each reread the layers file on every call, take the first row of its first table, and
' return one column by position.
Imports System.Data.SqlClient
Imports System.IO

Module MdlGlobals

    Public SQL_SERVER As String
    Public APPLICATION_DIR As String = ""
    Public COMPANY_NAME_FILE As String = "company.xml"
    Public LAYERS_FILE As String = "layer.xml"
    Public OUTAGE_FILE As String = "Outage.xml"
    ''' <summary>
    ''' This is evaluated once, at module initialization, while APPLICATION_DIR is still empty, so
    ''' it stays "prefs.xml" relative to the current directory even if APPLICATION_DIR is later
    ''' assigned.
    ''' </summary>
    Public XMLPREFS_LOCATION As String = APPLICATION_DIR & "prefs.xml"
    Public Const SQL_CON_STRING As String = "packet size=4096;user id=appuser;persist security info=False;Enlist=False;Pooling=False;Connect Timeout=5"

    ''' <summary>
    ''' Returns the value of the first prefs row whose first column is "Sql_server_location",
    ''' wrapped in double quotes, for example MYHOST\SQL becomes "MYHOST\SQL" including the quotes.
    ''' If the file is missing, or no row matches, it returns an empty string.
    ''' </summary>
    Public Function get_sql_loc() As String
        Dim dsprefs As New ds_prefs
        Dim drow As DataRow
        Dim found As Boolean
        If File.Exists(XMLPREFS_LOCATION) Then
            dsprefs.ReadXml(XMLPREFS_LOCATION)
            For Each drow In dsprefs.Tables(0).Rows

                If drow.Item(0) = "Sql_server_location" Then

                    Return """" & drow.Item(1) & """"

                End If
            Next

            ' found is never set to True, so this message appears whenever the loop ends without a
            ' matching row.
            If Not found Then
                MsgBox("Cannot get location of Sql Server, go to setup")
            End If
        End If

        Return ""
    End Function

    ''' <summary>
    ''' ByRef is not needed to change the connection, because only its ConnectionString property is
    ''' set. On an exception the message is shown and the connection keeps its previous string.
    ''' SQL_SERVER is updated before the string is built, so it changes even if the assignment
    ''' fails.
    ''' </summary>
    Public Sub set_conn_str(ByRef _sqlcon1 As SqlConnection)
        Try
            SQL_SERVER = My.Settings.PYXIS_Sql_Instance
            _sqlcon1.ConnectionString = SQL_CON_STRING & ";data source=" & SQL_SERVER & ";password=YOUR_PASSWORD;;initial catalog=" & My.Settings.PYXIS_Database
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub set_conn_str(ByRef _olecon1 As OleDb.OleDbConnection)
        Try
            ' The quoted value from get_sql_loc is placed directly after data source=, and an
            ' empty result gives an empty data source. This overload adds no initial catalog.
            SQL_SERVER = get_sql_loc()
            _olecon1.ConnectionString = SQL_CON_STRING & ";Provider=SQLOLEDB.1;data source=" & SQL_SERVER & ";password=YOUR_PASSWORD"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns column 7 of the first layer row, or an empty string when the file is missing or the
    ''' cell is DBNull. Rows(0) throws if the table has no rows, and that exception is not caught
    ''' here. The value is returned by assigning to the function name.
    ''' </summary>
    Public Function get_open_layer() As String
        Get_open_layer = ""
        Dim drow As DataRow
        Dim _ds As ds_Layer_setup
        If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then
            _ds = New ds_Layer_setup
            _ds.ReadXml(APPLICATION_DIR & LAYERS_FILE)
            drow = _ds.Tables(0).Rows(0)
            If Not IsDBNull(drow.Item(7)) Then

                Get_open_layer = drow.Item(7)
            End If
        End If

    End Function

    ''' <summary>
    ''' The getters that follow use the same read pattern with different column positions: open
    ''' 7/11, dispatched 8/12, restored 9/13, planned 10/14 and disc 15/16.
    ''' </summary>
    Public Function get_open_locf() As String
        Get_open_locf = ""
        Dim drow As DataRow
        Dim _ds As ds_Layer_setup
        If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then
            _ds = New ds_Layer_setup
            _ds.ReadXml(APPLICATION_DIR & LAYERS_FILE)
            drow = _ds.Tables(0).Rows(0)
            If Not IsDBNull(drow.Item(11)) Then

                Get_open_locf = drow.Item(11)
            End If
        End If

    End Function

    Public Function get_dispatched_layer() As String
        Get_dispatched_layer = ""
        Dim drow As DataRow
        Dim _ds As ds_Layer_setup
        If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then
            _ds = New ds_Layer_setup
            _ds.ReadXml(APPLICATION_DIR & LAYERS_FILE)
            drow = _ds.Tables(0).Rows(0)
            If Not IsDBNull(drow.Item(8)) Then

                Get_dispatched_layer = drow.Item(8)
            End If
        End If

    End Function

    Public Function get_dis_locf() As String
        Get_dis_locf = ""
        Dim drow As DataRow
        Dim _ds As ds_Layer_setup
        If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then
            _ds = New ds_Layer_setup
            _ds.ReadXml(APPLICATION_DIR & LAYERS_FILE)
            drow = _ds.Tables(0).Rows(0)
            If Not IsDBNull(drow.Item(12)) Then

                get_dis_locf = drow.Item(12)
            End If
        End If

    End Function

    Public Function get_restored_layer() As String
        get_restored_layer = ""
        Dim drow As DataRow
        Dim _ds As ds_Layer_setup
        If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then
            _ds = New ds_Layer_setup
            _ds.ReadXml(APPLICATION_DIR & LAYERS_FILE)
            drow = _ds.Tables(0).Rows(0)
            If Not IsDBNull(drow.Item(9)) Then

                get_restored_layer = drow.Item(9)
            End If
        End If

    End Function

    Public Function get_rest_locf() As String
        Get_rest_locf = ""
        Dim drow As DataRow
        Dim _ds As ds_Layer_setup
        If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then
            _ds = New ds_Layer_setup
            _ds.ReadXml(APPLICATION_DIR & LAYERS_FILE)
            drow = _ds.Tables(0).Rows(0)
            If Not IsDBNull(drow.Item(13)) Then

                get_rest_locf = drow.Item(13)
            End If
        End If

    End Function
    Public Function get_planned_layer() As String
        get_planned_layer = ""
        Dim drow As DataRow
        Dim _ds As ds_Layer_setup
        If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then
            _ds = New ds_Layer_setup
            _ds.ReadXml(APPLICATION_DIR & LAYERS_FILE)
            drow = _ds.Tables(0).Rows(0)
            If Not IsDBNull(drow.Item(10)) Then

                get_planned_layer = drow.Item(10)
            End If
        End If

    End Function

    Public Function get_planned_locf() As String
        get_planned_locf = ""
        Dim drow As DataRow
        Dim _ds As ds_Layer_setup
        If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then
            _ds = New ds_Layer_setup
            _ds.ReadXml(APPLICATION_DIR & LAYERS_FILE)
            drow = _ds.Tables(0).Rows(0)
            If Not IsDBNull(drow.Item(14)) Then

                get_planned_locf = drow.Item(14)
            End If
        End If

    End Function

    Public Function get_disc_layer() As String
        get_disc_layer = ""
        Dim drow As DataRow
        Dim _ds As ds_Layer_setup
        If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then
            _ds = New ds_Layer_setup
            _ds.ReadXml(APPLICATION_DIR & LAYERS_FILE)
            drow = _ds.Tables(0).Rows(0)
            If Not IsDBNull(drow.Item(15)) Then

                get_disc_layer = drow.Item(15)
            End If
        End If

    End Function

    Public Function get_disc_locf() As String
        get_disc_locf = ""
        Dim drow As DataRow
        Dim _ds As ds_Layer_setup
        If File.Exists(APPLICATION_DIR & LAYERS_FILE) Then
            _ds = New ds_Layer_setup
            _ds.ReadXml(APPLICATION_DIR & LAYERS_FILE)
            drow = _ds.Tables(0).Rows(0)
            If Not IsDBNull(drow.Item(16)) Then

                get_disc_locf = drow.Item(16)
            End If
        End If

    End Function

End Module
