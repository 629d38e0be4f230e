Option Strict On

Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization
Imports TALMEBEX.Services.Base.BusinessObjects

Namespace Services.Operations.BusinessObjects

	''' <summary>
	'''Inventory Items
	''' </summary>
	<DebuggerStepThrough()> _
	<GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<DataContract(Name:="SerializedInventoryItem", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
	<CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
	Public Class SerializedInventoryItem
		Inherits WICBusinessObject
		''' <summary>
		''' Primary key of the Client table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property Cln_ID() As Guid?

		''' <summary>
		'''Primary key of the SerializedInventoryItem table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ID As Guid

		''' <summary>
		'''The date and time the record was inserted.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property InsertDt As Date

		''' <summary>
		'''[Insert URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property InsertStfpID As Guid

		''' <summary>
		'''Inventory Number
		''' </summary>
		''' <value>Type=int32?</value>
		''' <returns>Type=int32?</returns>
		<DataMember()> Public Property InventoryNr() As Int32?

		''' <summary>
		'''Primary key of the LocalAgency table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property LA_ID As Guid

		''' <summary>
		'''The date and time the record was last modified.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property ModifyDt As Date

		''' <summary>
		'''[Modify URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ModifyStfpID As Guid

		''' <summary>
		'''Inventory Origination
		''' </summary>
		''' <value>Type=string</value>
		''' <returns>Type=string</returns>
		<DataMember()> Public Property OriginCd As String

		''' <summary>
		'''Serial number of the product.
		''' </summary>
		''' <value>Type=string</value>
		''' <returns>Type=string</returns>
		<DataMember()> Public Property ProductSerialNr As String

		''' <summary>
		'''Date and time the status is recorded.
		''' </summary>
		''' <value>Type=DateTimeOffset</value>
		''' <returns>Type=DateTimeOffset</returns>
		<DataMember()> Public Property RecordedDt As DateTimeOffset

		''' <summary>
		''' Date and time the status is recorded.
		''' </summary>
		''' <value>Type=DateTimeOffset</value>
		''' <returns>Type=DateTimeOffset</returns>
		<DataMember()> Public Property RecordedDtAsSaved As DateTimeOffset

		''' <summary>
		''' RecordedDt Date from the database.
		''' </summary>
		''' <value>Type=Date</value>
		''' <returns>Type=Date</returns>
		<DataMember()> Public Property RecordedDtDate As Date

		''' <summary>
		'''Inventory Rental Company
		''' </summary>
		''' <value>Type=string</value>
		''' <returns>Type=string</returns>
		<DataMember()> Public Property RentalCompany As String

		''' <summary>
		'''Primary key of the SerializedInventoryItemTypeCd value table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property SIT_ID As Guid

		''' <summary>
		'''List of SerializedInventoryItemHistory Records for Cancel.
		''' </summary>
		''' <value>Type=SerializedInventoryItemHistory[]</value>
		''' <returns>Type=SerializedInventoryItemHistory[]</returns>
		<DataMember()> Public Property SerializedInventoryItemHistoryDeletedList As SerializedInventoryItemHistory()

		''' <summary>
		'''List of SerializedInventoryItemHistory Records.
		''' </summary>
		''' <value>Type=SerializedInventoryItemHistory[]</value>
		''' <returns>Type=SerializedInventoryItemHistory[]</returns>
		<DataMember()> Public Property SerializedInventoryItemHistoryList As SerializedInventoryItemHistory()

	End Class

	''' <summary>
	'''Inventory Item Traction History
	''' </summary>
	<DebuggerStepThrough()> _
	<GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<DataContract(Name:="SerializedInventoryItemHistory", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
	<CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
	Public Class SerializedInventoryItemHistory
		Inherits WICBusinessObject
		''' <summary>
		'''Comment
		''' </summary>
		''' <value>Type=string</value>
		''' <returns>Type=string</returns>
		<DataMember()> Public Property Comment As String

		''' <summary>
		'''Due date of the replacement, pickup, or drop off that removes the item from inventory.
		''' </summary>
		''' <value>Type=DateTimeOffset?</value>
		''' <returns>Type=DateTimeOffset?</returns>
		<DataMember()> Public Property DueDt() As DateTimeOffset?

		''' <summary>
		''' Due date of the replacement, pickup, or drop off that removes the item from inventory.
		''' </summary>
		''' <value>Type=DateTimeOffset?</value>
		''' <returns>Type=DateTimeOffset?</returns>
		<DataMember()> Public Property DueDtAsSaved() As DateTimeOffset?

		''' <summary>
		''' DueDt Date from the database.
		''' </summary>
		''' <value>Type=Date?</value>
		''' <returns>Type=Date?</returns>
		<DataMember()> Public Property DueDtDate() As Date?

		''' <summary>
		'''[FFMemberID]
		''' </summary>
		''' <value>Type=Int32?</value>
		''' <returns>Type=Int32?</returns>
		<DataMember()> Public Property FFMemberID() As Int32?

		''' <summary>
		'''The primary key with auto numbering.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ID As Guid

		''' <summary>
		'''The date and time the record was inserted.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property InsertDt As Date

		''' <summary>
		'''[Insert URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property InsertStfpID As Guid

		''' <summary>
		'''The date and time the record was last modified.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property ModifyDt As Date

		''' <summary>
		'''[Modify URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ModifyStfpID As Guid

		''' <summary>
		'''Primary key of the PART table if the product serial number is a nominal key. 
		''' </summary>
		''' <value>Type=Guid?</value>
		''' <returns>Type=Guid?</returns>
		<DataMember()> Public Property Part_ID() As Guid?

		''' <summary>
		'''Date and time the history is recorded.
		''' </summary>
		''' <value>Type=DateTimeOffset</value>
		''' <returns>Type=DateTimeOffset</returns>
		<DataMember()> Public Property RecordedDt As DateTimeOffset

		''' <summary>
		''' Date and time the status is recorded.
		''' </summary>
		''' <value>Type=DateTimeOffset</value>
		''' <returns>Type=DateTimeOffset</returns>
		<DataMember()> Public Property RecordedDtAsSaved As DateTimeOffset

		''' <summary>
		''' RecordedDt Date from the database.
		''' </summary>
		''' <value>Type=Date</value>
		''' <returns>Type=Date</returns>
		<DataMember()> Public Property RecordedDtDate As Date

		''' <summary>
		'''Primary key of the SerializedInventoryItem table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property SII_ID As Guid

		''' <summary>
		'''[TransanctionTypeCd]
		''' </summary>
		''' <value>Type=string</value>
		''' <returns>Type=string</returns>
		<DataMember()> Public Property TransactionTypeCd As String

	End Class

	''' <summary>
	'''Staff Competency
	''' </summary>
	<DebuggerStepThrough()> _
	<GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<DataContract(Name:="StaffCompetency", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
	<CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
	Public Class StaffCompetency
		Inherits WICBusinessObject
		''' <summary>
		'''Competency Level
		''' </summary>
		''' <value>Type=string</value>
		''' <returns>Type=string</returns>
		<DataMember()> Public Property CompetencyLevelCd As String

		''' <summary>
		''' Competency Tracking Date
		''' </summary>
		''' <value>Type=DateTimeOffset?</value>
		''' <returns>Type=DateTimeOffset?</returns>
		<DataMember()> Public Property CompetencyTrackingDt() As DateTimeOffset?

		''' <summary>
		'''Primary key of the StaffCompetency table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property Competency_ID As Guid

		''' <summary>
		'''[Day Nr.]
		''' </summary>
		''' <value>Type=int32?</value>
		''' <returns>Type=int32?</returns>
		<DataMember()> Public Property DayNr() As Int32?

		''' <summary>
		'''The primary key with auto numbering.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ID As Guid

		''' <summary>
		'''The date and time the record was inserted.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property InsertDt As Date

		''' <summary>
		'''[Insert URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property InsertStfpID As Guid

		''' <summary>
		'''The date and time the record was last modified.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property ModifyDt As Date

		''' <summary>
		'''[Modify URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ModifyStfpID As Guid

		''' <summary>
		'''Primary key of the Staff table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property Stfp_ID As Guid

	End Class

	''' <summary>
	'''Staff Credential
	''' </summary>
	<DebuggerStepThrough()> _
	<GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<DataContract(Name:="StaffCredential", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
	<CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
	Public Class StaffCredential
		Inherits WICBusinessObject
		''' <summary>
		'''Credential
		''' </summary>
		''' <value>Type=string</value>
		''' <returns>Type=string</returns>
		<DataMember()> Public Property CredentialCd As String

		''' <summary>
		'''Expiration Date
		''' </summary>
		''' <value>Type=DateTimeOffset?</value>
		''' <returns>Type=DateTimeOffset?</returns>
		<DataMember()> Public Property ExpirationDt() As DateTimeOffset?

		''' <summary>
		'''The primary key with auto numbering.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ID As Guid

		''' <summary>
		'''The date and time the record was inserted.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property InsertDt As Date

		''' <summary>
		'''[Insert URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property InsertStfpID As Guid

		''' <summary>
		'''The date and time the record was last modified.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property ModifyDt As Date

		''' <summary>
		'''[Modify URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ModifyStfpID As Guid

		''' <summary>
		'''Received Date
		''' </summary>
		''' <value>Type=DateTimeOffset</value>
		''' <returns>Type=DateTimeOffset</returns>
		<DataMember()> Public Property ReceivedDt As DateTimeOffset

		''' <summary>
		'''Primary key of the Staff table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property Stfp_ID As Guid
	End Class

	''' <summary>
	'''Staff Non State Training
	''' </summary>
	<DebuggerStepThrough()> _
	<GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<DataContract(Name:="StaffNonStateTraining", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
	<CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
	Public Class StaffNonStateTraining
		Inherits WICBusinessObject
		''' <summary>
		'''Description
		''' </summary>
		''' <value>Type=string</value>
		''' <returns>Type=string</returns>
		<DataMember()> Public Property Description As String

		''' <summary>
		'''The primary key with auto numbering.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ID As Guid

		''' <summary>
		'''The date and time the record was inserted.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property InsertDt As Date

		''' <summary>
		'''[Insert URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property InsertStfpID As Guid

		''' <summary>
		'''The date and time the record was last modified.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property ModifyDt As Date

		''' <summary>
		'''[Modify URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ModifyStfpID As Guid

		''' <summary>
		'''The primary key of the Staff table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property Stfp_ID As Guid

		''' <summary>
		'''Training Date
		''' </summary>
		''' <value>Type=DateTimeOffset</value>
		''' <returns>Type=DateTimeOffset</returns>
		<DataMember()> Public Property TrainingDt As DateTimeOffset

	End Class

	''' <summary>
	'''Staff State Training
	''' </summary>
	<DebuggerStepThrough()> _
	<GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<DataContract(Name:="StaffStateTraining", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
	<CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
	Public Class StaffStateTraining
		Inherits WICBusinessObject
		''' <summary>
		'''The primary key with auto numbering.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ID As Guid

		''' <summary>
		'''The date and time the record was inserted.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property InsertDt As Date

		''' <summary>
		'''[Insert URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property InsertStfpID As Guid

		''' <summary>
		'''The date and time the record was last modified.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property ModifyDt As Date

		''' <summary>
		'''[Modify URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ModifyStfpID As Guid

		''' <summary>
		'''Primary key of the Staff table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property Stfp_ID As Guid

		''' <summary>
		'''State Training Course Code
		''' </summary>
		''' <value>Type=string</value>
		''' <returns>Type=string</returns>
		<DataMember()> Public Property TrainingCourseCd As String

		''' <summary>
		'''State Training Date
		''' </summary>
		''' <value>Type=DateTimeOffset</value>
		''' <returns>Type=DateTimeOffset</returns>
		<DataMember()> Public Property TrainingDt As DateTimeOffset

	End Class

	''' <summary>
	'''Week of Time Study
	''' </summary>
	<DebuggerStepThrough()> _
	<GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<DataContract(Name:="TimeStudy", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
	<CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
	Public Class TimeStudy
		Inherits WICBusinessObject
		''' <summary>
		'''End Date/Time
		''' </summary>
		''' <value>Type=DateTimeOffset</value>
		''' <returns>Type=DateTimeOffset</returns>
		<DataMember()> Public Property EndDt As DateTimeOffset

		''' <summary>
		'''FTE Defintion
		''' </summary>
		''' <value>Type=decimal</value>
		''' <returns>Type=decimal</returns>
		<DataMember()> Public Property FTEDefinitionNr As Decimal

		''' <summary>
		'''The primary key with auto numbering.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ID As Guid

		''' <summary>
		'''Primary key of the LocalAgency table.
		''' </summary>
		''' <value>Type=Nullable(Guid)</value>
		''' <returns>Type=Nullable(Guid)</returns>
		<DataMember()> Public Property LA_ID As Guid?

		''' <summary>
		'''Start Date/Time
		''' </summary>
		''' <value>Type=DateTimeOffset</value>
		''' <returns>Type=DateTimeOffset</returns>
		<DataMember()> Public Property StartDt As DateTimeOffset

		''' <summary>
		'''Status Code
		''' </summary>
		''' <value>Type=string</value>
		''' <returns>Type=string</returns>
		<DataMember()> Public Property Status As String

		''' <summary>
		'''Deadline to submit Time Study Week.
		''' </summary>
		''' <value>Type=DateTimeOffset</value>
		''' <returns>Type=DateTimeOffset</returns>
		<DataMember()> Public Property SubmissionDeadlineDt As DateTimeOffset

	End Class

	''' <summary>
	'''Time Study Staff
	''' </summary>
	<DebuggerStepThrough()> _
	<GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<DataContract(Name:="TimeStudyStaff", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
	<CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
	Public Class TimeStudyStaff
		Inherits WICBusinessObject
		''' <summary>
		'''Primary key of the Client table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property Cln_ID As Guid

		''' <summary>
		'''Time Study Activity Staff Contact Number
		''' </summary>
		''' <value>Type=byte?</value>
		''' <returns>Type=byte?</returns>
		<DataMember()> Public Property ContactNr() As Byte?

		''' <summary>
		'''The primary key with auto numbering.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ID As Guid

		''' <summary>
		'''The date and time the record was inserted.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property InsertDt As Date

		''' <summary>
		'''[Insert URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property InsertStfpID As Guid

		''' <summary>
		'''The date and time the record was last modified.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property ModifyDt As Date

		''' <summary>
		'''[Modify URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ModifyStfpID As Guid

		''' <summary>
		'''Primary key of the Staff table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property Stfp_ID As Guid

		''' <summary>
		'''Primary key of the TimeStudy table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property TS_ID As Guid

		''' <summary>
		'''List of TimeStudyActivity Records for Cancel.
		''' </summary>
		''' <value>Type=TimeStudyActivity[]</value>
		''' <returns>Type=TimeStudyActivity[]</returns>
		<DataMember()> Public Property TimeStudyActivityDeletedList As TimeStudyActivity()

		''' <summary>
		'''List of TimeStudyActivity Records.
		''' </summary>
		''' <value>Type=TimeStudyActivity[]</value>
		''' <returns>Type=TimeStudyActivity[]</returns>
		<DataMember()> Public Property TimeStudyActivityList As TimeStudyActivity()

		''' <summary>
		'''Time Study Activity Staff Date
		''' </summary>
		''' <value>Type=DateTimeOffset</value>
		''' <returns>Type=DateTimeOffset</returns>
		<DataMember()> Public Property TimeStudyDt As DateTimeOffset

	End Class

	''' <summary>
	'''Weekly Time Study Activity
	''' </summary>
	<DebuggerStepThrough()> _
	<GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<DataContract(Name:="TimeStudyActivity", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
	<CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
	Public Class TimeStudyActivity
		Inherits WICBusinessObject
		''' <summary>
		'''Hour Number
		''' </summary>
		''' <value>Type=byte</value>
		''' <returns>Type=byte</returns>
		<DataMember()> Public Property HourNr As Byte

		''' <summary>
		'''The primary key with auto numbering.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ID As Guid

		''' <summary>
		'''The date and time the record was inserted.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property InsertDt As Date

		''' <summary>
		'''[Insert URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property InsertStfpID As Guid

		''' <summary>
		'''Minute Number
		''' </summary>
		''' <value>Type=byte</value>
		''' <returns>Type=byte</returns>
		<DataMember()> Public Property MinuteNr As Byte

		''' <summary>
		'''The date and time the record was last modified.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property ModifyDt As Date

		''' <summary>
		'''[Modify URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ModifyStfpID As Guid

		''' <summary>
		'''Primary key of the TimeStudyActivityType table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property TSAT_ID As Guid

		''' <summary>
		'''Primary key of the TimeStudyStaff table.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property TSS_ID As Guid

	End Class

	''' <summary>
	'''EBT Stock State Adjustment Transactions
	''' </summary>
	<DebuggerStepThrough()> _
	<GeneratedCode("System.Runtime.Serialization", "4.0.0.0")> _
	<DataContract(Name:="EBTStockStateAdjustment", [Namespace]:="http://schemas.datacontract.org/2004/07/TALMEBEX.Services.Operations.BusinessObjects")> _
	<CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
	Public Class EBTStockStateAdjustment
		Inherits WICBusinessObject

		''' <summary>
		'''[AdjustmentDt]
		''' </summary>
		''' <value>Type=DateTimeOffset</value>
		''' <returns>Type=DateTimeOffset</returns>
		<DataMember()> Public Property AdjustmentDt As DateTimeOffset

		''' <summary>
		''' Date and time the status is recorded.
		''' </summary>
		''' <value>Type=DateTimeOffset</value>
		''' <returns>Type=DateTimeOffset</returns>
		<DataMember()> Public Property AdjustmentDtAsSaved As DateTimeOffset

		''' <summary>
		''' AdjustmentDt Date from the database.
		''' </summary>
		''' <value>Type=Date</value>
		''' <returns>Type=Date</returns>
		<DataMember()> Public Property AdjustmentDtDate As Date


		''' <summary>
		'''[AdjustmentQty]
		''' </summary>
		''' <value>Type=int</value>
		''' <returns>Type=int</returns>
		<DataMember()> Public Property AdjustmentQty As Integer

		''' <summary>
		'''[AdjustmentReasonCd]
		''' </summary>
		''' <value>Type=string</value>
		''' <returns>Type=string</returns>
		<DataMember()> Public Property AdjustmentReasonCd As String

		''' <summary>
		'''[BeginCardNr]
		''' </summary>
		''' <value>Type=decimal</value>
		''' <returns>Type=decimal</returns>
		<DataMember()> Public Property BeginCardNr As Decimal

		''' <summary>
		'''[Explanation]
		''' </summary>
		''' <value>Type=string</value>
		''' <returns>Type=string</returns>
		<DataMember()> Public Property Explanation As String


		''' <summary>
		'''The primary key with auto numbering.
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ID As Guid

		''' <summary>
		'''The date and time the record was inserted.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property InsertDt As Date

		''' <summary>
		'''[Insert URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property InsertStfpID As Guid

		''' <summary>
		'''The date and time the record was last modified.
		''' </summary>
		''' <value>Type=DateTime</value>
		''' <returns>Type=DateTime</returns>
		<DataMember()> Public Property ModifyDt As Date

		''' <summary>
		'''[Modify URTH]
		''' </summary>
		''' <value>Type=Guid</value>
		''' <returns>Type=Guid</returns>
		<DataMember()> Public Property ModifyStfpID As Guid

		''' <summary>
		'''[OutofCirculationCd]
		''' </summary>
		''' <value>Type=string</value>
		''' <returns>Type=string</returns>
		<DataMember()> Public Property OutofCirculationCd As String

	End Class

End Namespace
