Namespace DataSet1TableAdapters
    
    '''<summary>
    '''Holds the table adapters that update the database together. The form hands it only the
    '''adapters it sets; Birds, ClockDetail, RacePoints and Schemes have no adapter in this program,
    '''so their properties take any component and are left empty.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapterManager")>  _
    Partial Public Class TableAdapterManager
        Inherits Global.System.ComponentModel.Component
        
        '''<summary>
        '''Update Order Option
        '''</summary>
        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
            UpdateInsertDelete = 1
        End Enum
        
        Public Property UpdateOrder() As UpdateOrderOption
        
        Public Property BackupDataSetBeforeUpdate() As Boolean
        
        Public Property BirdsTableAdapter() As Global.System.ComponentModel.Component
        
        Public Property ClockDetailTableAdapter() As Global.System.ComponentModel.Component
        
        Public Property ClubsTableAdapter() As ClubsTableAdapter
        
        Public Property CombinesTableAdapter() As CombinesTableAdapter
        
        Public Property FederationsTableAdapter() As FederationsTableAdapter
        
        Public Property MembersTableAdapter() As MembersTableAdapter
        
        Public Property ParticipantsTableAdapter() As ParticipantsTableAdapter
        
        Public Property RacePointsTableAdapter() As Global.System.ComponentModel.Component
        
        Public Property RaceProgramTableAdapter() As RaceProgramTableAdapter
        
        Public Property RaceResultsTableAdapter() As RaceResultsTableAdapter
        
        Public Property SchemesTableAdapter() As Global.System.ComponentModel.Component
        
        Public Property UnionInfoTableAdapter() As UnionInfoTableAdapter
    End Class
    
End Namespace
