Option Strict On
Option Explicit On
Option Infer Off

Imports DB_GUI_SWG
Imports DB_GUI_SWG.DS_GUI_SWG

Imports Core

''' <summary>
''' Represents a group of SAW sensors
''' </summary>
<System.Serializable()> Public Class SAWSensorsGroup

    Inherits SensorBase

    'Constants
    Public Const NB_MAX_SAW As Integer = 6

    ''' <summary>
    ''' Enumeration of all existing sensors groups IDs
    ''' </summary>
    Public Enum SAWSensorsGroupID As Integer
        UNDEFINED = 0
        ID_1 = 1
        ID_2
        ID_3
        ID_4
        ID_5
        ID_6
    End Enum
    ''' <summary>
    ''' Enumeration of all existing sensors groups types
    ''' </summary>
    Public Enum SAWSensorsGroupType As Byte
        MAIN_BUS = 0
        CIRCUIT_BREAKER_UP
        CIRCUIT_BREAKER_DOWN
        CABLE_COMPARTMENT_UPPER_LANDING
        CABLE_COMPARTMENT_LOWER_LANDING
        ''' <summary>
        ''' CUSTOM must stay the last value, because GroupType clamps out-of-range bytes to it;
        ''' a type added after it could never be set through GroupType.
        ''' </summary>
        CUSTOM
    End Enum
    ''' <summary>
    ''' Enumeration of all existing parameters for one SAW network group.
    ''' </summary>
    Public Enum SAWGroupParamIndex As Byte
        ''' <summary>
        ''' These values serve as indexes into tabAlarms and as the AlarmSetting TypeID: 0 is
        ''' overheating and 1 is deviation. PARAM_NAMES follows the same order.
        ''' </summary>
        OVER = 0
        DEV = 1
    End Enum

    'Link to HTR object
    Protected WithEvents ObjHTR As ITransceiver = Nothing
    'Other
    Protected enmAntPair As AntennaPair.AntennaPairID = AntennaPair.AntennaPairID.UNDEFINED
    ''' <summary>
    ''' Two slots indexed by SAWGroupParamIndex. A slot is Nothing when the row has no matching
    ''' parameter.
    ''' </summary>
    Protected tabAlarms(1) As AlarmSetting
    Protected dtrGroup As GROUPRow = Nothing
    ''' <summary>
    ''' This is used only when no row is attached; otherwise the group type getter reads the
    ''' row.
    ''' </summary>
    Protected enmType As SAWSensorsGroupType = SAWSensorsGroupType.CUSTOM

    ''' <summary>
    ''' SAW group unique ID
    ''' </summary>
    <System.ComponentModel.Description("Get or set ID.")> _
    Public Property ID As SAWSensorsGroupID = SAWSensorsGroupID.UNDEFINED

    ''' <summary>
    ''' Name of parameters of alarm settings table
    ''' </summary>
    Protected Shared ReadOnly PARAM_NAMES() As String = {"Overheating",
                                                        "Deviation"}

    ''' <summary>
    ''' Constructor without parameter
    ''' </summary>
    Public Sub New()

        MyBase.New()

    End Sub

    ''' <summary>
    ''' Constructor with parameters
    ''' </summary>
    ''' <param name="dtrGroup_">SAW sensors group data row</param>
    ''' <param name="htr_">HTR02 reader object</param>
    Public Sub New(ByVal dtrGroup_ As GROUPRow, ByVal htr_ As ITransceiver)

        MyBase.New()

        'Set data row
        Me.dtrGroup = dtrGroup_
        ' This is assigned to the field rather than the HTR property, so no database lookup
        ' runs and the row passed in is kept.
        Me.ObjHTR = htr_

        ' The result is ignored. With a Nothing row, the object keeps its defaults and has no
        ' alarms.
        InitObject()

    End Sub

    ''' <summary>
    ''' Return the string representation of the object.
    ''' </summary>
    ''' <returns>String representation of the object</returns>
    Public Overrides Function ToString() As String

        Try
            'Return object name
            Return Me.Name

        Catch ex As Exception
            ErrorManager.ProcessError(ex, String.Empty)
        End Try

        ' This is reached only when reading Name throws.
        Return String.Empty

    End Function

    ''' <summary>
    ''' Disable sensor and infrastructure object. The sensors is not polled.
    ''' Release all properties.
    ''' </summary>
    Public Overrides Sub Disable()

        'Release all properties
        MyBase.Disable()

        Try

            'Reset handles
            Me.Dev = Nothing
            ' This runs after the base Disable. Clone afterwards returns False, because
            ' Me.Over is then Nothing.
            Me.Over = Nothing

        Catch ex As Exception
            ErrorManager.ProcessError(ex, String.Empty)
        End Try

    End Sub

    ''' <summary>
    ''' Copy to this group data  from another SAWSensorsGroup object in memory
    ''' </summary>
    ''' <param name="group_">SAWSensorsGroup to copy from</param>
    ''' <returns>True if succeeded to clone, False otherwise</returns>
    Public Function Clone(ByVal group_ As SAWSensorsGroup) As Boolean

        Try

            'Check inputs
            If group_ Is Nothing Then Return False

            With group_

                'Configured and name
                Me.Configured = .Configured
                ' These go through the property setters, so each value is also written to the
                ' attached row. An exception midway leaves the fields already copied in place.
                Me.AntPair = .AntPair
                ' This is copied as the enum name, which the Type setter parses back.
                Me.Type = .Type
                Me.Name = .Name

                'Alarms
                Me.Over.Clone(.Over)
                ' Contents are copied into this group's own alarm objects, so both slots must
                ' be filled here.
                Me.Dev.Clone(.Dev)

            End With

            Return True

        Catch ex As Exception
            ErrorManager.ProcessError(ex, String.Empty)
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Linked a SAW sensors group to the current HTR02 reader
    ''' </summary>
    ''' <param name="htr_">HTR02 reader object</param>
    ''' <returns>True if succeeded to initialize group, False otherwise</returns>
    ''' <remarks>Searches in the database for a data row : acquisition system ID (=htr_.SNMain) and SAW sensors group ID (=IDByte)</remarks>
    Public Function InitHTR(ByVal htr_ As ITransceiver) As Boolean

        Try

            'Check if SAW sensors group has an ID defined and if HTR reader object exists
            If Me.IDByte = 0 OrElse htr_ Is Nothing Then Return False

            'Search for SAW sensors group in database
            Dim dtrGroup As GROUPRow
            ' The row key is the pair of group ID and reader SNMain, so the same group ID
            ' under two readers means two rows.
            dtrGroup = DSController.DtsGUI.GROUP.FindByIDSN_HTR(Me.IDByte, htr_.SNMain)

            'If SAW sensors group does not exist in database
            If dtrGroup Is Nothing Then Return False

            'Store acquisition system object and database data row object
            Me.ObjHTR = htr_
            ' The reader and row are replaced together, and only after the row is found. On
            ' failure, the current link stays as it was.
            Me.dtrGroup = dtrGroup

            'Assign database foreign keys
            Return InitTuple()

        Catch ex As Exception
            ErrorManager.ProcessError(ex, String.Empty)
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Initialize foreign keys of the sensors group data row
    ''' </summary>
    ''' <returns>True if succeeded to insert, False otherwise</returns>
    ''' <remarks>Insert the database row, assumes that database row IDs are already initialized before call</remarks>
    Protected Function InitTuple() As Boolean

        Try

            'Check if group row exists
            If Me.dtrGroup Is Nothing Then Return False

            'Assign database foreign keys
            With Me.dtrGroup
                ' This copies memory into the row, the opposite of InitObject. The antenna
                ' pair and configured flag come from this object. The Name getter already
                ' reads the new row, so the name is written back unchanged. Group type and
                ' alarm keys are not written here, and the type then reads from the new row.
                .AntPair = Me.AntPair
                .Configured = Me.Configured
                .Name = Me.Name
                ' This lets the row lead back to this object.
                .BindObject = Me
            End With

            Return True

        Catch ex As Exception
            ErrorManager.ProcessError(ex, String.Empty)
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Initialize object from data row
    ''' </summary>
    ''' <returns>True if succeeded to parse, False otherwise</returns>
    Protected Function InitObject() As Boolean

        Try

            'Check if group row exists
            If Me.dtrGroup Is Nothing Then Return False

            'Init group properties
            Dim dtrParam As GROUP_PARAMRow

            With Me.dtrGroup

                Me.ID = CType(.ID, SAWSensorsGroupID)

                'Antenna pair
                Me.AntPair = .AntPair

                'Configured, name, etc.
                Me.Configured = .Configured

                ' Each setter here also writes back into the same row, so the row is
                ' normalised on load: the name is trimmed, an unknown antenna pair is stored
                ' as UNDEFINED, and an out-of-range group type is stored as CUSTOM.
                Me.Name = .Name
                Me.GroupType = .GroupType

                'Bind object with data row
                .BindObject = Me

                'Deviation
                dtrParam = Nothing
                ' IsDevNull is tested first because a typed DataSet throws when a DBNull
                ' column is read. An unknown key also leaves dtrParam as Nothing.
                If Not .IsDevNull Then dtrParam = DSController.DtsGUI.GROUP_PARAM.FindByID(.Dev)
                If dtrParam Is Nothing Then

                    'Not found
                    Me.tabAlarms(CByte(SAWGroupParamIndex.DEV)) = Nothing

                Else

                    'Found
                    Me.tabAlarms(CByte(SAWGroupParamIndex.DEV)) = New AlarmSetting(dtrParam) With {.TypeID = 1}

                    'Deactivate alarm if duration is invalid
                    If Me.tabAlarms(CInt(SAWGroupParamIndex.DEV)).Dur <= 0 Then
                        Me.tabAlarms(CInt(SAWGroupParamIndex.DEV)).Dur = 0
                        Me.tabAlarms(CInt(SAWGroupParamIndex.DEV)).Enabled = False
                    End If

                End If

                'Overheating
                dtrParam = Nothing
                If Not .IsOverNull Then dtrParam = DSController.DtsGUI.GROUP_PARAM.FindByID(.Over)
                If dtrParam Is Nothing Then

                    'Not found
                    Me.tabAlarms(CByte(SAWGroupParamIndex.OVER)) = Nothing

                Else

                    'Found
                    Me.tabAlarms(CByte(SAWGroupParamIndex.OVER)) = New AlarmSetting(dtrParam) With {.TypeID = 0}

                    'Deactivate alarm if duration is invalid
                    If Me.tabAlarms(CInt(SAWGroupParamIndex.OVER)).Dur <= 0 Then
                        Me.tabAlarms(CInt(SAWGroupParamIndex.OVER)).Dur = 0
                        Me.tabAlarms(CInt(SAWGroupParamIndex.OVER)).Enabled = False
                    End If

                End If

            End With

            Return True

        Catch ex As Exception
            ErrorManager.ProcessError(ex, String.Empty)
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Set foreign key of the "Over" parameter
    ''' </summary>
    Protected Sub ReportOver()

        'Check if parameter exists
        If Me.tabAlarms(CInt(SAWGroupParamIndex.OVER)) Is Nothing Then Exit Sub

        ' The Over setter does not touch the row, so this is the step that stores the alarm ID
        ' as the row's foreign key. An empty slot exits before this, and exceptions are
        ' ignored, so in both cases the row keeps its previous key.
        Try

            'Set foreign keys
            With Me.tabAlarms(CInt(SAWGroupParamIndex.OVER))

                'Type of parameter
                .TypeID = 0

                'Assign database foreign keys for parameter object
                If Me.dtrGroup IsNot Nothing Then Me.dtrGroup.Over = .ID

            End With

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Set foreign key of the "Deviation" parameter
    ''' </summary>
    Protected Sub ReportDev()

        'Check if parameter exists
        If Me.tabAlarms(CInt(SAWGroupParamIndex.DEV)) Is Nothing Then Exit Sub

        ' The Dev setter does not touch the row, so this is the step that stores the alarm ID
        ' as the row's foreign key. An empty slot or an exception leaves the previous key in
        ' the row.
        Try

            'Type of parameter
            Me.tabAlarms(CInt(SAWGroupParamIndex.DEV)).TypeID = 1

            'Assign database foreign keys for parameter object
            If Me.dtrGroup IsNot Nothing Then Me.dtrGroup.Dev = Me.tabAlarms(CInt(SAWGroupParamIndex.DEV)).ID

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Get or set a value indicating if the group is configured.
    ''' </summary>
    ''' <value>True if the group is configured, false otherwise</value>
    ''' <returns>True if the group is configured, false otherwise</returns>
    <System.ComponentModel.Description("Get or set a value indicating if the group is configured.")>
    Public Overrides Property Configured As Boolean
        Get
            Return Me.booConfigured
        End Get
        Set(value As Boolean)

            ' The field is set outside the Try, so the in-memory value holds even if writing
            ' to the row fails.
            Me.booConfigured = value

            Try

                'Set foreign keys
                If Me.dtrGroup IsNot Nothing Then
                    Me.dtrGroup.Configured = value
                End If

            Catch ex As Exception
            End Try

        End Set
    End Property

    ''' <summary>
    ''' Get or set type of group in string form for JSon serialization
    ''' </summary>
    <System.ComponentModel.Description("Get or set type of group in string form for JSon serialization.")>
    Public Property Type As String
        Get

            'In string form for JSon serialization
            Return Me.GroupTypeEnm.ToString()

        End Get
        Set(value As String)

            'In string form for JSon serialization
            Dim enmValue As SAWSensorsGroupType
            If System.Enum.TryParse(Of SAWSensorsGroupType)(value, enmValue) Then
                Me.GroupTypeEnm = enmValue
            End If

        End Set
    End Property

    ''' <summary>
    ''' Get or set antenna pair ID in byte form
    ''' </summary>
    ''' <returns>Antenna pair in byte form</returns>
    ''' <remarks>Defines to which RX mode antennas the group is physically connected</remarks>
    <System.ComponentModel.Description("Get or set antenna pair ID in byte form.")>
    Public Overrides Property AntPair As Byte
        Get

            'Return antenna pair
            Return CByte(Me.enmAntPair)

        End Get
        Set(value As Byte)

            'Set antenna pair
            Try

                'Check if value exists in enumerated type
                If System.Enum.IsDefined(GetType(AntennaPair.AntennaPairID), value) Then

                    'In enumerated form for inner use
                    Me.enmAntPair = CType(value, AntennaPair.AntennaPairID)

                Else

                    'Undefined
                    Me.enmAntPair = AntennaPair.AntennaPairID.UNDEFINED

                End If

                'Set foreign keys
                If Me.dtrGroup IsNot Nothing Then Me.dtrGroup.AntPair = Me.AntPair

            Catch ex As Exception
            End Try

        End Set
    End Property

    ''' <summary>
    ''' Get or set the name of the group.
    ''' </summary>
    ''' <value>Name of the group</value>
    ''' <returns>Name of the group</returns>
    <System.ComponentModel.Description("Get or set the name of the group.")>
    Public Overrides Property Name As String
        Get

            ' The row name takes precedence over MyBase.Name; the setter keeps both the same.
            Try

                'Get from database if object exists
                If Me.dtrGroup IsNot Nothing Then Return Me.dtrGroup.Name

            Catch ex As Exception
            End Try

            'Else return inner value
            Return MyBase.Name

        End Get
        Set(ByVal value As String)

            ' Trim turns Nothing into an empty string, and the trimmed value goes to both the
            ' row and the base field.
            Try

                'Trim input
                value = Trim(value)

                'Set foreign keys
                If Me.dtrGroup IsNot Nothing Then Me.dtrGroup.Name = value

            Catch ex As Exception
            End Try

            'Inner value
            MyBase.Name = value

        End Set
    End Property

    ''' <summary>
    ''' Get or set the overheating parameter of the group.
    ''' </summary>
    ''' <value>Pointer to alarm settings object</value>
    ''' <returns>Pointer to alarm settings object</returns>
    <System.ComponentModel.Description("Get or set the overheating parameter of the group.")>
    Public Property Over As AlarmSetting
        Get
            ' This returns Nothing when the group has no overheating parameter.
            Return Me.tabAlarms(CInt(SAWGroupParamIndex.OVER))
        End Get
        Set(ByVal value As AlarmSetting)

            'Set type
            If value IsNot Nothing Then value.TypeID = 0

            'Set return value
            Me.tabAlarms(CInt(SAWGroupParamIndex.OVER)) = value

        End Set
    End Property

    ''' <summary>
    ''' Get or set the deviation parameter of the group.
    ''' </summary>
    ''' <value>Pointer to alarm settings object</value>
    ''' <returns>Pointer to alarm settings object</returns>
    <System.ComponentModel.Description("Get or set the deviation parameter of the group.")>
    Public Property Dev As AlarmSetting
        Get
            ' This returns Nothing when the group has no deviation parameter.
            Return Me.tabAlarms(CInt(SAWGroupParamIndex.DEV))
        End Get
        Set(ByVal value As AlarmSetting)

            'Set type
            If value IsNot Nothing Then value.TypeID = 1

            'Set return value
            Me.tabAlarms(CInt(SAWGroupParamIndex.DEV)) = value

        End Set
    End Property

    ''' <summary>
    ''' Get or set the type of the group in enumerated form
    ''' </summary>
    <System.ComponentModel.Description("Get or set the type of the group in enumerated form.")> _
    <System.Web.Script.Serialization.ScriptIgnore()> _
    Public Property GroupTypeEnm As SAWSensorsGroupType
        Get

            ' When a row is attached, its value wins over enmType.
            Try

                'Get from database
                If Me.dtrGroup IsNot Nothing Then Return CType(Me.dtrGroup.GroupType, SAWSensorsGroupType)

            Catch ex As Exception
            End Try

            Return Me.enmType

        End Get
        Set(ByVal value As SAWSensorsGroupType)

            'Set inner value
            Me.enmType = value

            Try

                'Set foreign keys
                If Me.dtrGroup IsNot Nothing Then Me.dtrGroup.GroupType = CByte(Me.enmType)

            Catch ex As Exception
            End Try

        End Set
    End Property

    ''' <summary>
    ''' Get or set the type of the group in byte form
    ''' </summary>
    <System.ComponentModel.Description("Get or set the type of the group in byte form.")>
    <System.Web.Script.Serialization.ScriptIgnore()>
    Public Property GroupType As Byte
        Get
            Return CByte(Me.GroupTypeEnm)
        End Get
        Set(value As Byte)
            ' Any byte above the last enum value is clamped to CUSTOM. For example, 9 is
            ' stored as 5 (CUSTOM), and the same value goes into the attached row.
            Me.GroupTypeEnm = CType(Math.Min(value, SAWSensorsGroupType.CUSTOM), SAWSensorsGroupType)
        End Set
    End Property

    ''' <summary>
    ''' Get or set HTR02 reader object
    ''' </summary>
    <System.ComponentModel.Description("Get or set HTR02 reader object.")> _
    <System.Web.Script.Serialization.ScriptIgnore()> _
    Public Property HTR As ITransceiver
        Get
            Return Me.ObjHTR
        End Get
        Set(ByVal value As ITransceiver)

            ' A failed InitHTR leaves the previous reader, so the getter may not return the
            ' value just assigned.
            InitHTR(value)

        End Set
    End Property

    ''' <summary>
    ''' ID byte of SAW sensors group
    ''' </summary>
    <System.ComponentModel.Description("ID byte of SAW sensors group.")> _
    <System.Web.Script.Serialization.ScriptIgnore()> _
    Public ReadOnly Property IDByte As Byte
        Get
            Return CByte(Me.ID)
        End Get
    End Property

    ''' <summary>
    ''' Get the status of the group
    ''' </summary>
    <System.ComponentModel.Description("Get the status of the group.")> _
    <System.Web.Script.Serialization.ScriptIgnore()> _
    Public ReadOnly Property Status As SAWTools.SAWStatus = SAWTools.SAWStatus.OK

    ''' <summary>
    ''' Get the data row for this object
    ''' </summary>
    <System.ComponentModel.Description("Get or set the data row for this object.")> _
    <System.Web.Script.Serialization.ScriptIgnore()> _
    Public ReadOnly Property Tuple As GROUPRow
        Get
            ' This is Nothing until a row is linked by the constructor or InitHTR.
            Return Me.dtrGroup
        End Get
    End Property

End Class
