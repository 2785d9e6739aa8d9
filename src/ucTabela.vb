Imports System.ComponentModel

''' <summary>
''' Grid that loads its own table (Odprids through WNDATA.getds on the connection named by
''' SQLcn) and saves a changed row when the user leaves it or the grid: Updating is raised just
''' before (Jenovi = a new row). DGROWValidating follows the form's RowValidating for a changed
''' row. The navigator handed over by SETBN gets its print, Excel, Word, add and delete buttons.
''' </summary>
Public Class ucTabela
    Inherits DataGridView

    Public Event Updating(ByVal Jenovi As Boolean)
    Public Event DGROWValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)

    Public Property SQL As String
    Public Property SQLcn As String = "OD"
    ''' <summary>Key column; the current row is kept by it when the table is loaded again.</summary>
    Public Property Sifkljuc As String
    Public Property BN As BindingNavigator

    Private WithEvents m_bs As New BindingSource
    Private m_da As Object
    Private ds As DataSet
    Private spremembe As Boolean

    Public Sub New()
        AutoGenerateColumns = False
    End Sub

    <Browsable(False)>
    Public ReadOnly Property BS As BindingSource
        Get
            Return m_bs
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property DA As Object
        Get
            Return m_da
        End Get
    End Property

    ''' <summary>Loads the rows of selectSql; updateSql ("select * from table") gives the saving commands.</summary>
    Public Sub Odprids(ByVal selectSql As String, ByVal updateSql As String, ByVal SamoShema As Boolean)
        Dim kljuc As Object = Nothing
        If Sifkljuc > "" AndAlso TypeOf m_bs.Current Is DataRowView Then kljuc = m_bs.Current(Sifkljuc)
        SQL = selectSql
        ds = Nothing
        If SamoShema Then
            ds = WNDATA.getdsSchema(DGiskanje.Povezava(SQLcn), selectSql, m_da, True, ds, updateSql)
        Else
            ds = WNDATA.getds(DGiskanje.Povezava(SQLcn), selectSql, m_da, True, ds, updateSql)
        End If
        spremembe = False
        m_bs.DataSource = ds.Tables(0)
        DataSource = m_bs
        If kljuc IsNot Nothing AndAlso Not IsDBNull(kljuc) Then m_bs.Position = Math.Max(0, m_bs.Find(Sifkljuc, kljuc))
    End Sub

    Private Function Trenutna() As DataRowView
        Return TryCast(m_bs.Current, DataRowView)
    End Function

    ''' <summary>True when the current row is new or holds changes, saved or still being edited.</summary>
    Private Function Spremenjena() As Boolean
        Dim drv = Trenutna()
        If drv Is Nothing Then Return False
        If drv.IsNew OrElse drv.Row.RowState = DataRowState.Added OrElse drv.Row.RowState = DataRowState.Modified Then Return True
        If Not drv.Row.HasVersion(DataRowVersion.Proposed) Then Return False
        For Each c As DataColumn In drv.Row.Table.Columns
            If Not Object.Equals(drv.Row(c, DataRowVersion.Proposed), drv.Row(c, DataRowVersion.Current)) Then Return True
        Next
        Return False
    End Function

    ''' <summary>Saves the changes; Updating lets the form stamp the current row first.</summary>
    Public Sub sqlupdate()
        If ds Is Nothing Then Return
        If Spremenjena() Then RaiseEvent Updating(Trenutna.IsNew OrElse Trenutna.Row.RowState = DataRowState.Added)
        m_bs.EndEdit()
        If ds.HasChanges Then
            Try
                m_da.Update(ds.Tables(0))
                spremembe = False
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>Adds a new row and moves to it; a new row not yet saved is used as it is.</summary>
    Public Sub NoviZapis(ByVal Fokus As Boolean)
        ' Focus first: a filter box left with a change reloads the list before the new row is added.
        If Fokus Then Focus()
        Dim drv = Trenutna()
        If drv Is Nothing OrElse Not drv.IsNew Then
            m_bs.AddNew()
            m_bs.Position = m_bs.Count - 1 ' Mono's grid moves back to the row it was on
        End If
    End Sub

    Private Sub Brisi()
        If Trenutna() Is Nothing OrElse Me.ReadOnly Then Return
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", vbYesNoCancel, "Opozorilo") = vbYes Then
            m_bs.RemoveCurrent()
            spremembe = True
            sqlupdate()
        End If
    End Sub

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public WriteOnly Property SETBN As BindingNavigator
        Set(ByVal value As BindingNavigator)
            BN = value
            BN.BindingSource = m_bs
            For Each it As ToolStripItem In BN.Items
                Select Case it.Name
                    Case "ToolStripButtonTiskaj" : AddHandler it.Click, Sub() vbmir.dgPrint(Me, FindForm.Text, False)
                    Case "ToolStripButtonExcel" : AddHandler it.Click, Sub() vbmir.TabelaVexcel(Me)
                    Case "ToolStripButtonWord" : AddHandler it.Click, Sub() vbmir.TabelaVword(Me, FindForm.Text)
                    Case "AddNewItem" : AddHandler it.Click, Sub() NoviZapis(True)
                    Case "DeleteItem" : AddHandler it.Click, Sub() Brisi()
                End Select
            Next
        End Set
    End Property

    Private Sub m_bs_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles m_bs.ListChanged
        If ds IsNot Nothing AndAlso ds.HasChanges Then spremembe = True
    End Sub

    Protected Overrides Sub OnRowValidating(ByVal e As DataGridViewCellCancelEventArgs)
        MyBase.OnRowValidating(e)
        If Not e.Cancel AndAlso Spremenjena() Then RaiseEvent DGROWValidating(Me, e)
    End Sub

    Protected Overrides Sub OnRowValidated(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnRowValidated(e)
        If spremembe OrElse Spremenjena() Then sqlupdate()
    End Sub

    Protected Overrides Sub OnValidated(ByVal e As EventArgs)
        MyBase.OnValidated(e)
        If spremembe OrElse Spremenjena() Then sqlupdate()
    End Sub
End Class
