''' <summary>
''' Builds the empty schemas of seven DataTables holding tech-tree, allowance, strategy, ship,
''' requirement, string and weapon records, and hands each out through a read-only property. Each
''' property getter first runs its private Create method, which sets the table name and adds typed
''' columns, and then returns the table instance held in the matching field. Five of the tables
''' share an Integer TechID column, so their rows can be matched on that value, but no DataRelation,
''' primary key or constraint links them. This class adds no rows; the tables come back with columns
''' only.
''' </summary>
Friend Class DataObjects


#Region " Declarations "

    ''' <summary>
    ''' Created empty together with the object; the getter adds this table's columns and then
    ''' returns this same reference.
    ''' </summary>
    Private objTechTreeDT As New DataTable

    Private objAllowsDT As New DataTable

    Private objStrategyDT As New DataTable

    Private objShipDT As New DataTable

    Private objRequiresDT As New DataTable

    Private objWeaponDT As New DataTable

    Private objStringsDT As New DataTable

    Private objTechTreeDS As New DataSet

#End Region

#Region " Properties "

    ''' <summary>
    ''' Each read runs the Create method again, and DataColumnCollection.Add throws
    ''' DuplicateNameException for a column name already in the table, so a second read on one
    ''' instance throws; read each property once and keep the table it returns.
    ''' </summary>
    Public ReadOnly Property GetTechTreeDataTable() As DataTable
        Get
            CreateTechTreeDataTableOutlining()
            Return objTechTreeDT
        End Get
    End Property

    Public ReadOnly Property GetAllowsDataTable() As DataTable
        Get
            CreateAllowsOutlining()
            Return objAllowsDT
        End Get
    End Property

    Public ReadOnly Property GetStrategyDataTable() As DataTable
        Get
            CreateStrategyOutlining()
            Return objStrategyDT
        End Get
    End Property

    Public ReadOnly Property GetShipDataTable() As DataTable
        Get
            CreateShipOutlining()
            Return objShipDT
        End Get
    End Property

    Public ReadOnly Property GetRequiresDataTable() As DataTable
        Get
            CreateRequiresOutlining()
            Return objRequiresDT
        End Get
    End Property

    Public ReadOnly Property GetStringsDataTable() As DataTable
        Get
            CreateStringsOutlining()
            Return objStringsDT
        End Get
    End Property

    Public ReadOnly Property GetWeaponDataTable() As DataTable
        Get
            CreateWeaponDataTableOutlining()
            Return objWeaponDT
        End Get
    End Property

#End Region

#Region " Methods "

    Private Sub CreateTechTreeDataTableOutlining()
        ' TableName is the name the table takes if it is added to a DataSet or written to XML.
        Me.objTechTreeDT.TableName = "TechTreeData"

        ' TechID is the only Integer column in this table and every other field is text, so a
        ' DataView sort on OptionCost compares strings and puts "10" before "9".
        Me.objTechTreeDT.Columns.Add("TechID", GetType(Integer))
        Me.objTechTreeDT.Columns.Add("TechName", GetType(String))
        Me.objTechTreeDT.Columns.Add("Family", GetType(String))
        Me.objTechTreeDT.Columns.Add("Threat", GetType(String))
        Me.objTechTreeDT.Columns.Add("Type", GetType(String))
        Me.objTechTreeDT.Columns.Add("OptionCost", GetType(String))
        Me.objTechTreeDT.Columns.Add("Group", GetType(String))
        Me.objTechTreeDT.Columns.Add("UnlockExplicitly", GetType(String))
        Me.objTechTreeDT.Columns.Add("Weapon", GetType(String))
        Me.objTechTreeDT.Columns.Add("GameName", GetType(String))
        Me.objTechTreeDT.Columns.Add("GameDescription", GetType(String))

    End Sub

    Private Sub CreateAllowsOutlining()
        Me.objAllowsDT.TableName = "AllowsData"

        ' After the shared TechID and the cost, there is one String column per species, so a
        ' single row holds the values for all five species side by side.
        Me.objAllowsDT.Columns.Add("TechID", GetType(Integer))
        Me.objAllowsDT.Columns.Add("AllowsName", GetType(String))
        Me.objAllowsDT.Columns.Add("ResearchCost", GetType(String))
        Me.objAllowsDT.Columns.Add("Human", GetType(String))
        Me.objAllowsDT.Columns.Add("Zuul", GetType(String))
        Me.objAllowsDT.Columns.Add("Hiver", GetType(String))
        Me.objAllowsDT.Columns.Add("Tarkas", GetType(String))
        Me.objAllowsDT.Columns.Add("Liir", GetType(String))
    End Sub

    Private Sub CreateStrategyOutlining()
        Me.objStrategyDT.TableName = "StrategyData"

        ' Rows are tied to a tech only through a matching TechID value, which nothing here checks
        ' against the tech-tree table.
        Me.objStrategyDT.Columns.Add("TechID", GetType(Integer))
        Me.objStrategyDT.Columns.Add("StrategyName", GetType(String))
        Me.objStrategyDT.Columns.Add("Modification", GetType(String))
    End Sub

    Private Sub CreateShipOutlining()
        Me.objShipDT.TableName = "ShipData"

        ' With no primary key set, several rows may share one TechID, so a tech linked to three
        ' ship names takes three rows.
        Me.objShipDT.Columns.Add("TechID", GetType(Integer))
        Me.objShipDT.Columns.Add("ShipName", GetType(String))

    End Sub

    Private Sub CreateRequiresOutlining()
        Me.objRequiresDT.TableName = "RequiresData"

        ' Same two-column TechID-to-name shape as the ship table, with the same freedom to repeat
        ' TechID values.
        Me.objRequiresDT.Columns.Add("TechID", GetType(Integer))
        Me.objRequiresDT.Columns.Add("RequiresName", GetType(String))

    End Sub

    Private Sub CreateStringsOutlining()
        Me.objStringsDT.TableName = "StringsData"

        ' Unlike the other tables, the Integer column here is Type rather than TechID, so these
        ' rows are not matched on tech identity.
        Me.objStringsDT.Columns.Add("Type", GetType(Integer))
        Me.objStringsDT.Columns.Add("StringName", GetType(String))
        Me.objStringsDT.Columns.Add("Description", GetType(String))
    End Sub

    Private Sub CreateWeaponDataTableOutlining()
        Me.objWeaponDT.TableName = "WeaponData"

        ' The weapon table has no TechID, and no key is set on WeaponName, so duplicate names are
        ' accepted.
        Me.objWeaponDT.Columns.Add("WeaponName", GetType(String))
        Me.objWeaponDT.Columns.Add("WeaponClass", GetType(String))
        Me.objWeaponDT.Columns.Add("WeaponFamily", GetType(String))
        Me.objWeaponDT.Columns.Add("HPBonus", GetType(Integer))
        Me.objWeaponDT.Columns.Add("Cost", GetType(Integer))


        Me.objWeaponDT.Columns.Add("TurretSize", GetType(String))
        Me.objWeaponDT.Columns.Add("TurretClass", GetType(String))
        Me.objWeaponDT.Columns.Add("TrackSpeed_Mod", GetType(String))
        Me.objWeaponDT.Columns.Add("Burst_Volleys", GetType(Integer))

        ' Column types are mixed: times, deviations and several damage factors are Double, while
        ' counts and most ratings are Integer, and each value stored in a row must convert to its
        ' column's type.
        Me.objWeaponDT.Columns.Add("Recharge_Time", GetType(Double))
        Me.objWeaponDT.Columns.Add("Muzzle_Speed", GetType(Integer))


        ' The FC_ flags are Boolean columns, so each cell holds True, False or DBNull when left
        ' unset.
        Me.objWeaponDT.Columns.Add("FC_Requires_LOS", GetType(Boolean))
        Me.objWeaponDT.Columns.Add("FC_Requires_InRange", GetType(Boolean))

        Me.objWeaponDT.Columns.Add("FC_Requires_EnemyColony", GetType(Boolean))
        Me.objWeaponDT.Columns.Add("FC_Manual_Target", GetType(Boolean))

        Me.objWeaponDT.Columns.Add("FC_Manual_Toggle", GetType(Boolean))
        Me.objWeaponDT.Columns.Add("FC_Manual_Launch", GetType(Boolean))

        Me.objWeaponDT.Columns.Add("FC_Controllable", GetType(Boolean))
        Me.objWeaponDT.Columns.Add("FC_HoldsFire", GetType(Boolean))

        Me.objWeaponDT.Columns.Add("Range", GetType(Integer))
        Me.objWeaponDT.Columns.Add("Range_Planet", GetType(Integer))

        ' Point-blank, effective and maximum range each get a distance, a Double deviation and an
        ' Integer damage, always in that order.
        Me.objWeaponDT.Columns.Add("PB_Range", GetType(Integer))
        Me.objWeaponDT.Columns.Add("PB_Range_Dev", GetType(Double))

        Me.objWeaponDT.Columns.Add("PB_Range_Dam", GetType(Integer))
        Me.objWeaponDT.Columns.Add("Eff_Range", GetType(Integer))

        Me.objWeaponDT.Columns.Add("Eff_Range_Dev", GetType(Double))
        Me.objWeaponDT.Columns.Add("Eff_Range_Dam", GetType(Integer))

        Me.objWeaponDT.Columns.Add("Max_Range", GetType(Integer))
        Me.objWeaponDT.Columns.Add("Max_Range_Dev", GetType(Double))


        Me.objWeaponDT.Columns.Add("Max_Range_Dam", GetType(Integer))
        Me.objWeaponDT.Columns.Add("Ricochet_Mod", GetType(Double))

        Me.objWeaponDT.Columns.Add("Mass", GetType(Integer))
        Me.objWeaponDT.Columns.Add("Dam_Pop", GetType(Double))

        Me.objWeaponDT.Columns.Add("Dam_Infra", GetType(Double))
        ' Dam_Terra is a String column, although Dam_Pop and Dam_Infra beside it are Double, so
        ' its value is kept as text.
        Me.objWeaponDT.Columns.Add("Dam_Terra", GetType(String))

        Me.objWeaponDT.Columns.Add("Rating_FRate", GetType(Integer))
        Me.objWeaponDT.Columns.Add("Rating_Dam", GetType(Integer))

        Me.objWeaponDT.Columns.Add("Rating_Acc", GetType(Integer))
        Me.objWeaponDT.Columns.Add("Rating_Range", GetType(Integer))

        Me.objWeaponDT.Columns.Add("Dam_Est", GetType(Integer))
        Me.objWeaponDT.Columns.Add("Solution_Tolerance", GetType(Double))

        Me.objWeaponDT.Columns.Add("Exclusive_Species", GetType(String))
        Me.objWeaponDT.Columns.Add("Dam", GetType(Integer))

        Me.objWeaponDT.Columns.Add("Dam_Radius", GetType(Integer))
        Me.objWeaponDT.Columns.Add("Volley_Duration", GetType(Double))

        Me.objWeaponDT.Columns.Add("Volley_Deviation", GetType(Double))
        Me.objWeaponDT.Columns.Add("Branches", GetType(Integer))

        Me.objWeaponDT.Columns.Add("Buildup_Delay", GetType(Integer))
        Me.objWeaponDT.Columns.Add("Volley_Period", GetType(Double))

        ' TTL is Double, unlike the Integer Buildup_Delay and Retarget_Delay around it, so
        ' fractional values are held exactly here.
        Me.objWeaponDT.Columns.Add("TTL", GetType(Double))

        Me.objWeaponDT.Columns.Add("Health", GetType(Integer))
        Me.objWeaponDT.Columns.Add("Tracking", GetType(Boolean))

        Me.objWeaponDT.Columns.Add("Retarget_Delay", GetType(Integer))
        Me.objWeaponDT.Columns.Add("Dumbfire_Period", GetType(Double))

        ' This last column is a String, and code that reads it by name must use the column name
        ' exactly as written here.
        Me.objWeaponDT.Columns.Add("££££FileName", GetType(String))

    End Sub

#End Region

End Class
