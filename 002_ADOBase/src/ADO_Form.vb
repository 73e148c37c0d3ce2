' Lets the user browse, draw, add and delete pictures stored as binary data in the PictureData
' column of Table1 in an Access file beside the executable. Form1_Load fills an in-memory table
' through a data adapter and binds it to a BindingSource. Each record change loads that row's
' bytes into the MetaDraw control. Edits set a dirty flag, and every navigation, add, delete, save
' and close first calls SaveChanges to write the drawing into the current row. SaveToDatabase then
' sends all pending row changes through the adapter's parameterized commands.
Imports System.Data.OleDb
Imports System.IO
Imports BTIS.MetaDraw

Public Class ADO_Form

#Region "Fields"

    Private Const OLEDBProvider As String = "Microsoft.Jet.OLEDB.4.0"
    Private Const sDatabase As String = "mdraw.mdb"

    ''' <summary>
    ''' Created in Form1_Load and reused by SaveToDatabase, so a save relies on the form having
    ''' loaded.
    ''' </summary>
    Private m_objDA As OleDbDataAdapter             ' sketch database 
    Private m_objTable As DataTable                 ' the only table there

    ''' <summary>
    ''' Found once at load and used by position afterwards; IndexOf gives -1 if the query returns no
    ''' such column.
    ''' </summary>
    Private m_iDataColumn As Integer                ' "PictureData" column number
    ''' <summary>
    ''' Dirty flag set by drawing, adding and deleting, and cleared only inside SaveChanges.
    ''' </summary>
    Private m_bChanged As Boolean
#End Region


#Region "Dealing with the Database"

    ''' <summary>
    ''' The connection string points at mdraw.mdb in the startup folder, and the connection is
    ''' returned already open. The adapter commands and the identity query in OnRowUpdated later
    ''' reuse it. Open throws if the file or provider is unavailable.
    ''' </summary>
    Public Function ConnectToSampleMdb() As OleDbConnection


        Dim oConnS As New OleDbConnection
        Dim sConnString As String
        sConnString = "Provider=" + OLEDBProvider + ";Data Source=" + Application.StartupPath + "\" + sDatabase
        oConnS.ConnectionString = sConnString
        oConnS.Open()
        Return oConnS

    End Function 'ConnectToSampleMdb

#End Region

#Region "Load Form - create an Access file, fill in data"

    ''' <summary>
    ''' The prompt appears only when something is unsaved. Yes stores the drawing into the row and
    ''' then writes to the database, No closes and discards the edits, and Cancel keeps the form
    ''' open.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, _
                  ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If (m_bChanged = True) Then
            Dim ret = MsgBox("Do you want to save changes?", _
                         MsgBoxStyle.YesNoCancel, "MetaDraw")
            If (ret = vbYes) Then
                SaveChanges()
                SaveToDatabase()
            End If
            If (ret = vbCancel) Then
                e.Cancel = True
            End If
        End If

    End Sub 'Form1_FormClosing

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' just connect to the database
        Dim oConnS = ConnectToSampleMdb()

        ' we need table1 only
        Dim oAdapter As OleDbDataAdapter
        ' The table is added under the name Table1 before Fill, so Fill puts its columns and rows
        ' into that named table.
        oAdapter = New OleDbDataAdapter(New OleDbCommand("SELECT * FROM Table1", oConnS))


        Dim objDS As New DataSet("Metadraw pictures")

        Dim objTable As DataTable = objDS.Tables.Add("Table1")
        m_objTable = objTable
        m_objDA = oAdapter

        ' db access
        oAdapter.Fill(objDS.Tables("Table1"))

        ' Get the right column
        m_iDataColumn = m_objTable.Columns.IndexOf("PictureData")

        ' Define insert and update commands to be performed on the adapter.
        Dim insertCommand As New OleDbCommand( _
            "INSERT INTO table1 ( PictureData) " & _
            "VALUES(?)", oConnS)

        ' The parameters are positional (?), so the order of Add calls must match the order of the
        ' markers. The source column binds each parameter to the row's current value at update
        ' time.
        insertCommand.Parameters.Add( _
            "@Data", OleDbType.VarBinary, 0, "PictureData")
        oAdapter.InsertCommand = insertCommand

        Dim updateCommand As New OleDbCommand( _
            "UPDATE Table1 " & _
            "SET PictureData=? WHERE id=?", oConnS)

        updateCommand.Parameters.Add( _
            "@Data", OleDbType.VarBinary, 0, "PictureData")
        ' The id goes second because it fills the WHERE marker after PictureData.
        updateCommand.Parameters.Add( _
            "@ID", OleDbType.Integer, 0, "id")
        oAdapter.UpdateCommand = updateCommand

        Dim deleteCommand As New OleDbCommand( _
            "DELETE FROM Table1 " & _
            " WHERE id=?", oConnS)
        deleteCommand.Parameters.Add( _
            "@ID", OleDbType.Integer, 0, "id")
        oAdapter.DeleteCommand = deleteCommand

        ' need ID for new record
        AddHandler oAdapter.RowUpdated, _
            New OleDbRowUpdatedEventHandler(AddressOf OnRowUpdated)

        ' Assign the DataTable to the BindingSource.
        BindingSource.DataSource = objTable

    End Sub 'Form1_Load

#End Region

#Region "Edit Mode Selector"
    Private Sub cmdEdit_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEdit_1.Click
        MetaDraw.EditMode = EditMode.Draw
    End Sub
    Private Sub cmdEdit_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEdit_2.Click
        MetaDraw.EditMode = EditMode.Erase
    End Sub
    Private Sub cmdEdit_8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEdit_8.Click
        MetaDraw.EditMode = EditMode.Rectangle
    End Sub
    Private Sub cmdEdit_11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEdit_11.Click
        MetaDraw.EditMode = EditMode.Ellipse
    End Sub
    Private Sub cmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        MetaDraw.Clear()
    End Sub
#End Region

#Region "MetaDraw Events and Navigation"

    Private Sub MetaDraw_Change(ByVal sender As System.Object, ByVal e As BTIS.MetaDraw.ChangeEventArgs) Handles MetaDraw.Change
        m_bChanged = True
    End Sub 'MetaDraw_Change 

    ' You should add System.Windows.Forms.BindingSource control to your project.
    Private Sub BindingSource_CurrentChanged(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles BindingSource.CurrentChanged

        If BindingSource.Current IsNot Nothing Then

            ' Current is a row view of the bound table, and the picture column is read by the
            ' index found at load.
            Dim value = BindingSource.Current.Item(m_iDataColumn)
            If IsDBNull(value) Then
                MetaDraw.Clear()
            Else
                ' These are the bytes written earlier by SaveChanges.
                MetaDraw.LoadPicture(value)
            End If
        End If
    End Sub 'BindingSource_CurrentChanged 

    ''' <summary>
    ''' The drawing is serialized to memory and its bytes are stored in the current row. EndEdit
    ''' commits the value to the DataTable only, not to the database. The flag is cleared even when
    ''' there is no current row, so such a drawing is dropped.
    ''' </summary>
    Private Sub SaveChanges()
        If m_bChanged = True Then
            If BindingSource.Current IsNot Nothing Then

                ' Save the picture to memory
                Dim m = New MemoryStream
                MetaDraw.SavePicture(m)
                BindingSource.Current.Item(m_iDataColumn) = m.ToArray

                ' Commit the change
                BindingSource.EndEdit()

            End If
            m_bChanged = False
        End If

    End Sub 'SaveChanges

    ''' <summary>
    ''' Saving must come before moving, because the move raises CurrentChanged, which reloads the
    ''' control and would overwrite the unsaved drawing.
    ''' </summary>
    Private Sub cmdNavigate_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNavigate_0.Click
        SaveChanges()
        BindingSource.MoveFirst()
    End Sub 

    Private Sub cmdNavigate_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNavigate_1.Click
        SaveChanges()
        BindingSource.MovePrevious()
    End Sub

    Private Sub cmdNavigate_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNavigate_2.Click
        SaveChanges()
        BindingSource.MoveNext()
    End Sub

    Private Sub cmdNavigate_3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNavigate_3.Click
        SaveChanges()
        BindingSource.MoveLast()
    End Sub

    Private Sub cmdRecNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRecNew.Click
        SaveChanges()
        BindingSource.AddNew()
        ' Mono's BindingSource stays on the old row after AddNew; this makes the new row current.
        BindingSource.MoveLast()
        ' The new row's PictureData is null, so the canvas is cleared. The flag makes the next
        ' SaveChanges store that blank picture into the row.
        m_bChanged = True
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        SaveChanges()
        BindingSource.RemoveCurrent()
        ' The flag makes closing prompt for a save so the deletion can reach the database.
        ' SaveChanges then rewrites the newly current row with its just-reloaded picture.
        m_bChanged = True
    End Sub

#End Region

#Region "Save the data to database"
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveChanges()
        SaveToDatabase()
    End Sub 'cmdSaveClick

    Private Sub SaveToDatabase()

        Try
            Me.UseWaitCursor = True
            ' Update sends each added, modified and deleted row through the matching command. The
            ' wait cursor is reset in Finally even if Update throws, and the exception still
            ' propagates.
            m_objDA.Update(BindingSource.DataSource)

        Finally
            Me.UseWaitCursor = False
        End Try
    End Sub 'SaveToDatabase

    ''' <summary>
    ''' Called after each row is sent, but it acts only on inserts. It reads the autonumber just
    ''' assigned on the same connection and writes it into the row's id. Later update and delete
    ''' commands then target the right record.
    ''' </summary>
    Private Shared Sub OnRowUpdated(ByVal sender As Object, _
            ByVal args As OleDbRowUpdatedEventArgs)

        Dim iID As Integer = 0
        Dim idCmd As OleDbCommand = New OleDbCommand( _
            "SELECT @@IDENTITY", args.Command.Connection)

        If args.StatementType = StatementType.Insert Then
            iID = CInt(idCmd.ExecuteScalar())
            args.Row("id") = iID
        End If
    End Sub
#End Region

End Class
