Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet for the pesticides of a saved scenario: table JobChems, filled by frmQUE's adpJobChems.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True)> _
Public Class dsJobChems
    Inherits Global.System.Data.DataSet

    Private tableJobChems As JobChemsDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property JobChems() As JobChemsDataTable
        Get
            Return Me.tableJobChems
        End Get
    End Property

    Private Sub InitClass()
        Me.DataSetName = "dsJobChems"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsJobChems.xsd"
        Me.EnforceConstraints = True
        Me.tableJobChems = New JobChemsDataTable()
        MyBase.Tables.Add(Me.tableJobChems)
    End Sub

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class JobChemsDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "JobChems"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Private Sub InitClass()
            MyBase.Columns.Add(New Global.System.Data.DataColumn("JobName", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("AI_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ProductLink", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("PC_PCT", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("PC_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("HL", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("KOC", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("SOL", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("HumanTox", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("MATC", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("STV", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("PH", GetType(Double), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("APP_AREA", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("APP_METH", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("APP_RATE", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("HumanToxType", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("RegNum", GetType(String), Nothing, Global.System.Data.MappingType.Element))
        End Sub

        Public Sub AddJobChemsRow(ByVal row As JobChemsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewJobChemsRow() As JobChemsRow
            Return CType(Me.NewRow, JobChemsRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New JobChemsDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New JobChemsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(JobChemsRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class JobChemsRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class
