/*
 * Holds a list of timesheet identifiers as a typed DataSet with one table, Timesheets, whose only
 * column, TS_UID, holds a Guid. The set's constructor builds the table and adds it to Tables, and
 * the table's constructor builds its column, each inside a BeginInit/EndInit bracket. Clone on
 * either type copies through the base class and then calls InitVars, which looks the table and
 * column up by name in the copy, so the cached fields refer to the copy's own objects. Rows come
 * out as TimesheetsRow because the table overrides NewRowFromBuilder and GetRowType.
 */
#pragma warning disable 1591

namespace ProjTool.TimeSheetWebSvc {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    [global::System.Serializable()]
    [global::System.ComponentModel.DesignerCategoryAttribute("code")]
    [global::System.ComponentModel.ToolboxItem(true)]
    [global::System.Xml.Serialization.XmlRootAttribute("TimesheetListDataSet")]
    [global::System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")]
    public partial class TimesheetListDataSet : global::System.Data.DataSet {
        
        /// <summary>
        /// InitClass sets this for a new set and InitVars sets it for a clone; the Timesheets
        /// property only returns it.
        /// </summary>
        private TimesheetsDataTable tableTimesheets;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public TimesheetListDataSet() {
            this.BeginInit();
            this.InitClass();
            this.EndInit();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public TimesheetsDataTable Timesheets {
            get {
                return this.tableTimesheets;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override global::System.Data.DataSet Clone() {
            // The base Clone fills a fresh instance with copied tables, so the typed field on that
            // copy must be pointed again at the table now in its Tables collection, which InitVars
            // does.
            TimesheetListDataSet cln = ((TimesheetListDataSet)(base.Clone()));
            cln.InitVars();
            return cln;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        internal void InitVars() {
            // If no table has this name, the lookup gives null, the cast passes null through, and
            // the check below skips the column lookup; a table of this name but of another type
            // makes the cast throw InvalidCastException.
            this.tableTimesheets = ((TimesheetsDataTable)(base.Tables["Timesheets"]));
            if ((this.tableTimesheets != null)) {
                this.tableTimesheets.InitVars();
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void InitClass() {
            this.DataSetName = "TimesheetListDataSet";
            this.Prefix = "";
            this.Namespace = "http://schemas.microsoft.com/office/project/server/webservices/TimesheetListDataSet/";
            // With EnforceConstraints on, any constraints the set holds are checked as rows change
            // and throw when broken.
            this.EnforceConstraints = true;
            // IncludeSchema makes the serialized form carry the full schema along with the data.
            this.SchemaSerializationMode = global::System.Data.SchemaSerializationMode.IncludeSchema;
            this.tableTimesheets = new TimesheetsDataTable();
            base.Tables.Add(this.tableTimesheets);
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class TimesheetsDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// Cached so that TimesheetsRow.TS_UID can reach its column without a lookup by name;
            /// InitVars refreshes it after Clone.
            /// </summary>
            private global::System.Data.DataColumn columnTS_UID;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public TimesheetsDataTable() {
                this.TableName = "Timesheets";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_UIDColumn {
                get {
                    return this.columnTS_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// The cast holds because NewRowFromBuilder builds only TimesheetsRow; an index outside
            /// 0 to Count-1 makes Rows throw.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public TimesheetsRow this[int index] {
                get {
                    return ((TimesheetsRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// The row should come from NewTimesheetsRow on this table; Rows.Add throws if the row
            /// already belongs to a table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddTimesheetsRow(TimesheetsRow row) {
                this.Rows.Add(row);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                TimesheetsDataTable cln = ((TimesheetsDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// The base DataTable builds copies through this method, so a copy is a
            /// TimesheetsDataTable and the cast in Clone succeeds.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new TimesheetsDataTable();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnTS_UID = base.Columns["TS_UID"];
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                // A Guid column with no default value; it allows DBNull, so a new row reads DBNull
                // here until TS_UID is assigned.
                this.columnTS_UID = new global::System.Data.DataColumn("TS_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_UID);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public TimesheetsRow NewTimesheetsRow() {
                return ((TimesheetsRow)(this.NewRow()));
            }
            
            /// <summary>
            /// NewRow calls this, which is what makes the cast in NewTimesheetsRow valid.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new TimesheetsRow(builder);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(TimesheetsRow);
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public class TimesheetsRow : global::System.Data.DataRow {
            
            private TimesheetsDataTable tableTimesheets;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal TimesheetsRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                // The owning table is cached once so that TS_UID can reach TS_UIDColumn directly.
                this.tableTimesheets = ((TimesheetsDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid TS_UID {
                get {
                    try {
                        // An unassigned TS_UID holds DBNull.Value, and casting that to Guid throws
                        // InvalidCastException. The getter rethrows it as StrongTypingException
                        // and keeps the cause. Callers who may meet an unset value should test
                        // IsNull(TS_UIDColumn) first, since this row type has no null-check
                        // helper.
                        return ((global::System.Guid)(this[this.tableTimesheets.TS_UIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TS_UID\' in table \'Timesheets\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableTimesheets.TS_UIDColumn] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
