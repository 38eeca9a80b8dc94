Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet for the soils of a saved scenario: table JobSoils, filled by frmQUE's adpJobSoils.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True)> _
Public Class dsJobSoils
    Inherits Global.System.Data.DataSet

    Private tableJobSoils As JobSoilsDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property JobSoils() As JobSoilsDataTable
        Get
            Return Me.tableJobSoils
        End Get
    End Property

    Private Sub InitClass()
        Me.DataSetName = "dsJobSoils"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsJobSoils.xsd"
        Me.EnforceConstraints = True
        Me.tableJobSoils = New JobSoilsDataTable()
        MyBase.Tables.Add(Me.tableJobSoils)
    End Sub

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class JobSoilsDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "JobSoils"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Private Sub InitClass()
            MyBase.Columns.Add(New Global.System.Data.DataColumn("JobName", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("COMP_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("STATE", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("SSAID", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("SSANAME", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("MUSYM", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("SEQNUM", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("TEXTURE", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("PCT_COMP", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("SLOPEGR15", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("CRACKSGR24", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("HWT_LT_24", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("HYDRO", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("KFACT", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("USER_OM", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("SLOPE_L", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("SLOPE_H", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("WTDEPL", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("WTDEPH", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("WTKIND", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("WTBEG", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("WTEND", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("H1_DEPTH", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("USER_DEPTH", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("OM_L", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("OM_H", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ROCKDEPL", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ROCKDEPH", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("PHL", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("PHH", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("SHRINKSW", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("REF_ID", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("MUKEY", GetType(String), Nothing, Global.System.Data.MappingType.Element))
        End Sub

        Public Sub AddJobSoilsRow(ByVal row As JobSoilsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewJobSoilsRow() As JobSoilsRow
            Return CType(Me.NewRow, JobSoilsRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New JobSoilsDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New JobSoilsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(JobSoilsRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class JobSoilsRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class
