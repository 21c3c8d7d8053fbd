#pragma warning disable 1591

namespace ProjTool.TimeSheetWebSvc {
    
    public partial class TimesheetDataSet : global::System.Data.DataSet {
    
    /// <summary>
    ///Represents the strongly named DataRow class.
    ///</summary>
    public partial class HeadersRow : global::System.Data.DataRow {

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid TS_CREATOR_RES_UID {
            get {
                try {
                    return ((global::System.Guid)(this[this.tableHeaders.TS_CREATOR_RES_UIDColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_CREATOR_RES_UID\' in table \'Headers\' is DBNull.", e);
                }
            }
            set {
                this[this.tableHeaders.TS_CREATOR_RES_UIDColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte TS_ENTRY_MODE_ENUM {
            get {
                return ((byte)(this[this.tableHeaders.TS_ENTRY_MODE_ENUMColumn]));
            }
            set {
                this[this.tableHeaders.TS_ENTRY_MODE_ENUMColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte TS_STATUS_ENUM {
            get {
                try {
                    return ((byte)(this[this.tableHeaders.TS_STATUS_ENUMColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_STATUS_ENUM\' in table \'Headers\' is DBNull.", e);
                }
            }
            set {
                this[this.tableHeaders.TS_STATUS_ENUMColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte TS_WEEK_STARTS_ON {
            get {
                try {
                    return ((byte)(this[this.tableHeaders.TS_WEEK_STARTS_ONColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_WEEK_STARTS_ON\' in table \'Headers\' is DBNull.", e);
                }
            }
            set {
                this[this.tableHeaders.TS_WEEK_STARTS_ONColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid RES_UID {
            get {
                return ((global::System.Guid)(this[this.tableHeaders.RES_UIDColumn]));
            }
            set {
                this[this.tableHeaders.RES_UIDColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid RES_TIMESHEET_MGR_UID {
            get {
                try {
                    return ((global::System.Guid)(this[this.tableHeaders.RES_TIMESHEET_MGR_UIDColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'RES_TIMESHEET_MGR_UID\' in table \'Headers\' is DBNull.", e);
                }
            }
            set {
                this[this.tableHeaders.RES_TIMESHEET_MGR_UIDColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TS_CACHED_RES_NAME {
            get {
                try {
                    return ((string)(this[this.tableHeaders.TS_CACHED_RES_NAMEColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_CACHED_RES_NAME\' in table \'Headers\' is DBNull.", e);
                }
            }
            set {
                this[this.tableHeaders.TS_CACHED_RES_NAMEColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TS_CACHED_CREATOR_RES_NAME {
            get {
                try {
                    return ((string)(this[this.tableHeaders.TS_CACHED_CREATOR_RES_NAMEColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_CACHED_CREATOR_RES_NAME\' in table \'Headers\' is DBNull.", e);
                }
            }
            set {
                this[this.tableHeaders.TS_CACHED_CREATOR_RES_NAMEColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool TS_IS_PROCESSED {
            get {
                try {
                    return ((bool)(this[this.tableHeaders.TS_IS_PROCESSEDColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_IS_PROCESSED\' in table \'Headers\' is DBNull.", e);
                }
            }
            set {
                this[this.tableHeaders.TS_IS_PROCESSEDColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool TS_IS_CONTROLLED_BY_OWNER {
            get {
                try {
                    return ((bool)(this[this.tableHeaders.TS_IS_CONTROLLED_BY_OWNERColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_IS_CONTROLLED_BY_OWNER\' in table \'Headers\' is DBNull.", e);
                }
            }
            set {
                this[this.tableHeaders.TS_IS_CONTROLLED_BY_OWNERColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal TS_TOTAL_ACT_VALUE {
            get {
                try {
                    return ((decimal)(this[this.tableHeaders.TS_TOTAL_ACT_VALUEColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_TOTAL_ACT_VALUE\' in table \'Headers\' is DBNull.", e);
                }
            }
            set {
                this[this.tableHeaders.TS_TOTAL_ACT_VALUEColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal TS_TOTAL_ACT_OVT_VALUE {
            get {
                try {
                    return ((decimal)(this[this.tableHeaders.TS_TOTAL_ACT_OVT_VALUEColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_TOTAL_ACT_OVT_VALUE\' in table \'Headers\' is DBNull.", e);
                }
            }
            set {
                this[this.tableHeaders.TS_TOTAL_ACT_OVT_VALUEColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal TS_TOTAL_ACT_NON_BILLABLE_VALUE {
            get {
                try {
                    return ((decimal)(this[this.tableHeaders.TS_TOTAL_ACT_NON_BILLABLE_VALUEColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_TOTAL_ACT_NON_BILLABLE_VALUE\' in table \'Headers\' is DBNull.", e);
                }
            }
            set {
                this[this.tableHeaders.TS_TOTAL_ACT_NON_BILLABLE_VALUEColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal TS_TOTAL_ACT_NON_BILLABLE_OVT_VALUE {
            get {
                try {
                    return ((decimal)(this[this.tableHeaders.TS_TOTAL_ACT_NON_BILLABLE_OVT_VALUEColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_TOTAL_ACT_NON_BILLABLE_OVT_VALUE\' in table \'Headers\' is DBNull.", e);
                }
            }
            set {
                this[this.tableHeaders.TS_TOTAL_ACT_NON_BILLABLE_OVT_VALUEColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal TS_GRAND_TOTAL_ACT_VALUE {
            get {
                try {
                    return ((decimal)(this[this.tableHeaders.TS_GRAND_TOTAL_ACT_VALUEColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_GRAND_TOTAL_ACT_VALUE\' in table \'Headers\' is DBNull.", e);
                }
            }
            set {
                this[this.tableHeaders.TS_GRAND_TOTAL_ACT_VALUEColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_NAMENull() {
            return this.IsNull(this.tableHeaders.TS_NAMEColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_NAMENull() {
            this[this.tableHeaders.TS_NAMEColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_COMMENTSNull() {
            return this.IsNull(this.tableHeaders.TS_COMMENTSColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_COMMENTSNull() {
            this[this.tableHeaders.TS_COMMENTSColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_CREATOR_RES_UIDNull() {
            return this.IsNull(this.tableHeaders.TS_CREATOR_RES_UIDColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_CREATOR_RES_UIDNull() {
            this[this.tableHeaders.TS_CREATOR_RES_UIDColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_STATUS_ENUMNull() {
            return this.IsNull(this.tableHeaders.TS_STATUS_ENUMColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_STATUS_ENUMNull() {
            this[this.tableHeaders.TS_STATUS_ENUMColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_WEEK_STARTS_ONNull() {
            return this.IsNull(this.tableHeaders.TS_WEEK_STARTS_ONColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_WEEK_STARTS_ONNull() {
            this[this.tableHeaders.TS_WEEK_STARTS_ONColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsRES_TIMESHEET_MGR_UIDNull() {
            return this.IsNull(this.tableHeaders.RES_TIMESHEET_MGR_UIDColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetRES_TIMESHEET_MGR_UIDNull() {
            this[this.tableHeaders.RES_TIMESHEET_MGR_UIDColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_CACHED_RES_NAMENull() {
            return this.IsNull(this.tableHeaders.TS_CACHED_RES_NAMEColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_CACHED_RES_NAMENull() {
            this[this.tableHeaders.TS_CACHED_RES_NAMEColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_CACHED_CREATOR_RES_NAMENull() {
            return this.IsNull(this.tableHeaders.TS_CACHED_CREATOR_RES_NAMEColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_CACHED_CREATOR_RES_NAMENull() {
            this[this.tableHeaders.TS_CACHED_CREATOR_RES_NAMEColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_IS_PROCESSEDNull() {
            return this.IsNull(this.tableHeaders.TS_IS_PROCESSEDColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_IS_PROCESSEDNull() {
            this[this.tableHeaders.TS_IS_PROCESSEDColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_IS_CONTROLLED_BY_OWNERNull() {
            return this.IsNull(this.tableHeaders.TS_IS_CONTROLLED_BY_OWNERColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_IS_CONTROLLED_BY_OWNERNull() {
            this[this.tableHeaders.TS_IS_CONTROLLED_BY_OWNERColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_TOTAL_ACT_VALUENull() {
            return this.IsNull(this.tableHeaders.TS_TOTAL_ACT_VALUEColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_TOTAL_ACT_VALUENull() {
            this[this.tableHeaders.TS_TOTAL_ACT_VALUEColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_TOTAL_ACT_OVT_VALUENull() {
            return this.IsNull(this.tableHeaders.TS_TOTAL_ACT_OVT_VALUEColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_TOTAL_ACT_OVT_VALUENull() {
            this[this.tableHeaders.TS_TOTAL_ACT_OVT_VALUEColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_TOTAL_ACT_NON_BILLABLE_VALUENull() {
            return this.IsNull(this.tableHeaders.TS_TOTAL_ACT_NON_BILLABLE_VALUEColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_TOTAL_ACT_NON_BILLABLE_VALUENull() {
            this[this.tableHeaders.TS_TOTAL_ACT_NON_BILLABLE_VALUEColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_TOTAL_ACT_NON_BILLABLE_OVT_VALUENull() {
            return this.IsNull(this.tableHeaders.TS_TOTAL_ACT_NON_BILLABLE_OVT_VALUEColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_TOTAL_ACT_NON_BILLABLE_OVT_VALUENull() {
            this[this.tableHeaders.TS_TOTAL_ACT_NON_BILLABLE_OVT_VALUEColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_GRAND_TOTAL_ACT_VALUENull() {
            return this.IsNull(this.tableHeaders.TS_GRAND_TOTAL_ACT_VALUEColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_GRAND_TOTAL_ACT_VALUENull() {
            this[this.tableHeaders.TS_GRAND_TOTAL_ACT_VALUEColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public LinesRow[] GetLinesRows() {
            if ((this.Table.ChildRelations["Headers_Lines"] == null)) {
                return new LinesRow[0];
            }
            else {
                return ((LinesRow[])(base.GetChildRows(this.Table.ChildRelations["Headers_Lines"])));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public ActionsRow[] GetActionsRows() {
            if ((this.Table.ChildRelations["Headers_Actions"] == null)) {
                return new ActionsRow[0];
            }
            else {
                return ((ActionsRow[])(base.GetChildRows(this.Table.ChildRelations["Headers_Actions"])));
            }
        }
    }
    
    /// <summary>
    ///Represents strongly named DataRow class.
    ///</summary>
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
    public class LinesRow : global::System.Data.DataRow {
        
        private LinesDataTable tableLines;

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        internal LinesRow(global::System.Data.DataRowBuilder rb) : 
                base(rb) {
            this.tableLines = ((LinesDataTable)(this.Table));
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid TS_LINE_UID {
            get {
                return ((global::System.Guid)(this[this.tableLines.TS_LINE_UIDColumn]));
            }
            set {
                this[this.tableLines.TS_LINE_UIDColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid TS_UID {
            get {
                return ((global::System.Guid)(this[this.tableLines.TS_UIDColumn]));
            }
            set {
                this[this.tableLines.TS_UIDColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid ASSN_UID {
            get {
                try {
                    return ((global::System.Guid)(this[this.tableLines.ASSN_UIDColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'ASSN_UID\' in table \'Lines\' is DBNull.", e);
                }
            }
            set {
                this[this.tableLines.ASSN_UIDColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid TASK_UID {
            get {
                try {
                    return ((global::System.Guid)(this[this.tableLines.TASK_UIDColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TASK_UID\' in table \'Lines\' is DBNull.", e);
                }
            }
            set {
                this[this.tableLines.TASK_UIDColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid PROJ_UID {
            get {
                try {
                    return ((global::System.Guid)(this[this.tableLines.PROJ_UIDColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'PROJ_UID\' in table \'Lines\' is DBNull.", e);
                }
            }
            set {
                this[this.tableLines.PROJ_UIDColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid TS_LINE_CLASS_UID {
            get {
                return ((global::System.Guid)(this[this.tableLines.TS_LINE_CLASS_UIDColumn]));
            }
            set {
                this[this.tableLines.TS_LINE_CLASS_UIDColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TS_LINE_COMMENT {
            get {
                try {
                    return ((string)(this[this.tableLines.TS_LINE_COMMENTColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_LINE_COMMENT\' in table \'Lines\' is DBNull.", e);
                }
            }
            set {
                this[this.tableLines.TS_LINE_COMMENTColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte TS_LINE_VALIDATION_TYPE {
            get {
                return ((byte)(this[this.tableLines.TS_LINE_VALIDATION_TYPEColumn]));
            }
            set {
                this[this.tableLines.TS_LINE_VALIDATION_TYPEColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TS_LINE_CACHED_ASSIGN_NAME {
            get {
                return ((string)(this[this.tableLines.TS_LINE_CACHED_ASSIGN_NAMEColumn]));
            }
            set {
                this[this.tableLines.TS_LINE_CACHED_ASSIGN_NAMEColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TS_LINE_CACHED_PROJ_NAME {
            get {
                return ((string)(this[this.tableLines.TS_LINE_CACHED_PROJ_NAMEColumn]));
            }
            set {
                this[this.tableLines.TS_LINE_CACHED_PROJ_NAMEColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TS_LINE_CACHED_PROJ_REVISION_COUNTER {
            get {
                try {
                    return ((string)(this[this.tableLines.TS_LINE_CACHED_PROJ_REVISION_COUNTERColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_LINE_CACHED_PROJ_REVISION_COUNTER\' in table \'Lines\' is DB" +
                            "Null.", e);
                }
            }
            set {
                this[this.tableLines.TS_LINE_CACHED_PROJ_REVISION_COUNTERColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TS_LINE_CACHED_PROJ_REVISION_RANK {
            get {
                try {
                    return ((string)(this[this.tableLines.TS_LINE_CACHED_PROJ_REVISION_RANKColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_LINE_CACHED_PROJ_REVISION_RANK\' in table \'Lines\' is DBNull" +
                            ".", e);
                }
            }
            set {
                this[this.tableLines.TS_LINE_CACHED_PROJ_REVISION_RANKColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TS_LINE_IS_CACHED {
            get {
                try {
                    return ((string)(this[this.tableLines.TS_LINE_IS_CACHEDColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_LINE_IS_CACHED\' in table \'Lines\' is DBNull.", e);
                }
            }
            set {
                this[this.tableLines.TS_LINE_IS_CACHEDColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal TS_LINE_ACT_SUM_VALUE {
            get {
                try {
                    return ((decimal)(this[this.tableLines.TS_LINE_ACT_SUM_VALUEColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_LINE_ACT_SUM_VALUE\' in table \'Lines\' is DBNull.", e);
                }
            }
            set {
                this[this.tableLines.TS_LINE_ACT_SUM_VALUEColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte TS_LINE_STATUS {
            get {
                try {
                    return ((byte)(this[this.tableLines.TS_LINE_STATUSColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_LINE_STATUS\' in table \'Lines\' is DBNull.", e);
                }
            }
            set {
                this[this.tableLines.TS_LINE_STATUSColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public HeadersRow HeadersRow {
            get {
                return ((HeadersRow)(this.GetParentRow(this.Table.ParentRelations["Headers_Lines"])));
            }
            set {
                this.SetParentRow(value, this.Table.ParentRelations["Headers_Lines"]);
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsASSN_UIDNull() {
            return this.IsNull(this.tableLines.ASSN_UIDColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetASSN_UIDNull() {
            this[this.tableLines.ASSN_UIDColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTASK_UIDNull() {
            return this.IsNull(this.tableLines.TASK_UIDColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTASK_UIDNull() {
            this[this.tableLines.TASK_UIDColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsPROJ_UIDNull() {
            return this.IsNull(this.tableLines.PROJ_UIDColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetPROJ_UIDNull() {
            this[this.tableLines.PROJ_UIDColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_LINE_COMMENTNull() {
            return this.IsNull(this.tableLines.TS_LINE_COMMENTColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_LINE_COMMENTNull() {
            this[this.tableLines.TS_LINE_COMMENTColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_LINE_CACHED_PROJ_REVISION_COUNTERNull() {
            return this.IsNull(this.tableLines.TS_LINE_CACHED_PROJ_REVISION_COUNTERColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_LINE_CACHED_PROJ_REVISION_COUNTERNull() {
            this[this.tableLines.TS_LINE_CACHED_PROJ_REVISION_COUNTERColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_LINE_CACHED_PROJ_REVISION_RANKNull() {
            return this.IsNull(this.tableLines.TS_LINE_CACHED_PROJ_REVISION_RANKColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_LINE_CACHED_PROJ_REVISION_RANKNull() {
            this[this.tableLines.TS_LINE_CACHED_PROJ_REVISION_RANKColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_LINE_IS_CACHEDNull() {
            return this.IsNull(this.tableLines.TS_LINE_IS_CACHEDColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_LINE_IS_CACHEDNull() {
            this[this.tableLines.TS_LINE_IS_CACHEDColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_LINE_ACT_SUM_VALUENull() {
            return this.IsNull(this.tableLines.TS_LINE_ACT_SUM_VALUEColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_LINE_ACT_SUM_VALUENull() {
            this[this.tableLines.TS_LINE_ACT_SUM_VALUEColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public bool IsTS_LINE_STATUSNull() {
            return this.IsNull(this.tableLines.TS_LINE_STATUSColumn);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public void SetTS_LINE_STATUSNull() {
            this[this.tableLines.TS_LINE_STATUSColumn] = global::System.Convert.DBNull;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public ActualsRow[] GetActualsRows() {
            if ((this.Table.ChildRelations["Lines_Actuals"] == null)) {
                return new ActualsRow[0];
            }
            else {
                return ((ActualsRow[])(base.GetChildRows(this.Table.ChildRelations["Lines_Actuals"])));
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public AuditsRow[] GetAuditsRows() {
            if ((this.Table.ChildRelations["Lines_Audits"] == null)) {
                return new AuditsRow[0];
            }
            else {
                return ((AuditsRow[])(base.GetChildRows(this.Table.ChildRelations["Lines_Audits"])));
            }
        }
    }
    
    /// <summary>
    ///Represents strongly named DataRow class.
    ///</summary>
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
    public partial class ActualsRow : global::System.Data.DataRow {
        
        private ActualsDataTable tableActuals;

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        internal ActualsRow(global::System.Data.DataRowBuilder rb) : 
                base(rb) {
            this.tableActuals = ((ActualsDataTable)(this.Table));
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid TS_LINE_UID {
            get {
                return ((global::System.Guid)(this[this.tableActuals.TS_LINE_UIDColumn]));
            }
            set {
                this[this.tableActuals.TS_LINE_UIDColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime TS_ACT_START_DATE {
            get {
                return ((global::System.DateTime)(this[this.tableActuals.TS_ACT_START_DATEColumn]));
            }
            set {
                this[this.tableActuals.TS_ACT_START_DATEColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime TS_ACT_FINISH_DATE {
            get {
                return ((global::System.DateTime)(this[this.tableActuals.TS_ACT_FINISH_DATEColumn]));
            }
            set {
                this[this.tableActuals.TS_ACT_FINISH_DATEColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TS_ACT_COMMENT {
            get {
                try {
                    return ((string)(this[this.tableActuals.TS_ACT_COMMENTColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_ACT_COMMENT\' in table \'Actuals\' is DBNull.", e);
                }
            }
            set {
                this[this.tableActuals.TS_ACT_COMMENTColumn] = value;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal TS_ACT_PLAN_VALUE {
            get {
                try {
                    return ((decimal)(this[this.tableActuals.TS_ACT_PLAN_VALUEColumn]));
                }
                catch (global::System.InvalidCastException e) {
                    throw new global::System.Data.StrongTypingException("The value for column \'TS_ACT_PLAN_VALUE\' in table \'Actuals\' is DBNull.", e);
                }
            }
            set {
                this[this.tableActuals.TS_ACT_PLAN_VALUEColumn] = value;
            }
        }
    }
    }
}

#pragma warning restore 1591
