/*
 * Holds timesheet data in memory as a typed DataSet of five tables (Headers, Lines, Actuals,
 * Actions and Audits) joined by four named relations. Headers links to Lines and to Actions on
 * TS_UID, and Lines links to Actuals and to Audits on TS_LINE_UID. The constructor builds every
 * table, each of which adds its own columns, before creating the relations that point at those
 * columns. Typed fields cache each table, column and relation, and InitVars re-reads them by name
 * after Clone. Warning 1591 about missing XML comments stays off until the end of the file.
 */
#pragma warning disable 1591

namespace ProjTool.TimeSheetWebSvc {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    [global::System.Serializable()]
    [global::System.ComponentModel.DesignerCategoryAttribute("code")]
    [global::System.ComponentModel.ToolboxItem(true)]
    [global::System.Xml.Serialization.XmlRootAttribute("TimesheetDataSet")]
    [global::System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")]
    public partial class TimesheetDataSet : global::System.Data.DataSet {
        
        /// <summary>
        /// Cached Headers table. It is set by InitClass in the constructor and re-read by name in
        /// InitVars, so it is null whenever a dataset passed through InitVars has no table named
        /// Headers.
        /// </summary>
        private HeadersDataTable tableHeaders;
        
        /// <summary>
        /// Cached Lines table, filled the same way. Lines is the child side of Headers_Lines and
        /// the parent side of Lines_Actuals and Lines_Audits.
        /// </summary>
        private LinesDataTable tableLines;
        
        /// <summary>
        /// Cached Actuals table, the child of Lines through TS_LINE_UID.
        /// </summary>
        private ActualsDataTable tableActuals;
        
        /// <summary>
        /// Cached Actions table, whose single TS_UID column ties each row to a header.
        /// </summary>
        private ActionsDataTable tableActions;
        
        /// <summary>
        /// Cached Audits table, whose single TS_LINE_UID column ties each row to a line.
        /// </summary>
        private AuditsDataTable tableAudits;
        
        /// <summary>
        /// Navigation from Headers.TS_UID to Lines.TS_UID. It is built without constraints, so it
        /// neither requires TS_UID to be unique among headers nor requires every line to have a
        /// header.
        /// </summary>
        private global::System.Data.DataRelation relationHeaders_Lines;
        
        /// <summary>
        /// Navigation from Headers.TS_UID to Actions.TS_UID, also created without constraints.
        /// </summary>
        private global::System.Data.DataRelation relationHeaders_Actions;
        
        /// <summary>
        /// Navigation from Lines.TS_LINE_UID to Actuals.TS_LINE_UID. For example, if one line holds
        /// Guid g and three Actuals rows also hold g, GetChildRows with this relation on that line
        /// returns those three rows.
        /// </summary>
        private global::System.Data.DataRelation relationLines_Actuals;
        
        /// <summary>
        /// Navigation from Lines.TS_LINE_UID to Audits.TS_LINE_UID, created without constraints
        /// like the other three relations.
        /// </summary>
        private global::System.Data.DataRelation relationLines_Audits;
        
        /// <summary>
        /// Builds the whole schema by running InitClass between BeginInit and EndInit, so the table
        /// and relation additions form one initialization pass. The result is a dataset with five
        /// empty tables and four relations.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public TimesheetDataSet() {
            this.BeginInit();
            this.InitClass();
            this.EndInit();
        }
        
        /// <summary>
        /// Returns the field cached by InitClass or InitVars rather than looking the table up in
        /// Tables on each call. Browsable(false) hides the property from property grids, and the
        /// Content setting tells a designer to serialize the table's contents rather than the
        /// reference.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public HeadersDataTable Headers {
            get {
                return this.tableHeaders;
            }
        }
        
        /// <summary>
        /// Returns the cached Lines table, following the same rules as the Headers property.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public LinesDataTable Lines {
            get {
                return this.tableLines;
            }
        }
        
        /// <summary>
        /// Returns the cached Actuals table, which is null only after InitVars has run on a dataset
        /// that has no Actuals table.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public ActualsDataTable Actuals {
            get {
                return this.tableActuals;
            }
        }
        
        /// <summary>
        /// Returns the cached Actions table. It is filled by the same steps as the other table
        /// properties.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public ActionsDataTable Actions {
            get {
                return this.tableActions;
            }
        }
        
        /// <summary>
        /// Returns the cached Audits table. It is filled by the same steps as the other table
        /// properties.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public AuditsDataTable Audits {
            get {
                return this.tableAudits;
            }
        }
        
        /// <summary>
        /// Copies the schema without any rows. base.Clone produces a TimesheetDataSet holding
        /// copied tables and relations, and InitVars then points the cached fields at those copies,
        /// so the clone's typed properties return the tables in its own Tables collection.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override global::System.Data.DataSet Clone() {
            // The cast holds because DataSet.Clone creates the copy as an instance of the runtime
            // type of the dataset being cloned.
            TimesheetDataSet cln = ((TimesheetDataSet)(base.Clone()));
            cln.InitVars();
            return cln;
        }
        
        /// <summary>
        /// Rebinds each table field by table name and then each relation field by relation name. A
        /// missing table leaves its field null and skips that table's own InitVars. A table that
        /// has the right name but a different class makes the cast throw InvalidCastException. A
        /// relation name with no match leaves its field null.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        internal void InitVars() {
            // The name looked up must match the TableName set in the HeadersDataTable constructor,
            // or the field ends up null.
            this.tableHeaders = ((HeadersDataTable)(base.Tables["Headers"]));
            if ((this.tableHeaders != null)) {
                // Each table rebinds its own column fields as well, so table and column references
                // both point into the same copy.
                this.tableHeaders.InitVars();
            }
            this.tableLines = ((LinesDataTable)(base.Tables["Lines"]));
            if ((this.tableLines != null)) {
                this.tableLines.InitVars();
            }
            this.tableActuals = ((ActualsDataTable)(base.Tables["Actuals"]));
            if ((this.tableActuals != null)) {
                this.tableActuals.InitVars();
            }
            this.tableActions = ((ActionsDataTable)(base.Tables["Actions"]));
            if ((this.tableActions != null)) {
                this.tableActions.InitVars();
            }
            this.tableAudits = ((AuditsDataTable)(base.Tables["Audits"]));
            if ((this.tableAudits != null)) {
                this.tableAudits.InitVars();
            }
            // These names must match the names given when InitClass creates the relations. If a
            // name changes there but not here, the relation field is null after Clone.
            this.relationHeaders_Lines = this.Relations["Headers_Lines"];
            this.relationHeaders_Actions = this.Relations["Headers_Actions"];
            this.relationLines_Actuals = this.Relations["Lines_Actuals"];
            this.relationLines_Audits = this.Relations["Lines_Audits"];
        }
        
        /// <summary>
        /// Sets the dataset's XML and constraint settings, creates the five tables in a fixed order
        /// and adds them to Tables, and then creates the four relations over their key columns. The
        /// tables must be in Tables before Relations.Add runs, because Relations.Add rejects a
        /// relation whose tables do not belong to this dataset.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void InitClass() {
            // This name is the root element written by WriteXml, and it matches the XmlRoot
            // attribute on the class.
            this.DataSetName = "TimesheetDataSet";
            // With an empty prefix, the namespace set on the next line is written as the default
            // namespace, with no prefix on the elements.
            this.Prefix = "";
            // Every table in the set takes this XML namespace unless the table sets its own.
            this.Namespace = "http://schemas.microsoft.com/office/project/server/webservices/TimesheetDataSet/";
            // Constraint checking is on, but all four relations below are added without
            // constraints, and no column sets a primary key, uniqueness or AllowDBNull false. So
            // this schema gives it nothing to check.
            this.EnforceConstraints = true;
            // IncludeSchema makes serialization carry the full schema along with the data, so a
            // receiver can rebuild the tables and columns from the stream.
            this.SchemaSerializationMode = global::System.Data.SchemaSerializationMode.IncludeSchema;
            // Each table's constructor adds its columns, so the key columns exist before the
            // relations below refer to them.
            this.tableHeaders = new HeadersDataTable();
            base.Tables.Add(this.tableHeaders);
            this.tableLines = new LinesDataTable();
            base.Tables.Add(this.tableLines);
            this.tableActuals = new ActualsDataTable();
            base.Tables.Add(this.tableActuals);
            this.tableActions = new ActionsDataTable();
            base.Tables.Add(this.tableActions);
            this.tableAudits = new AuditsDataTable();
            base.Tables.Add(this.tableAudits);
            // The false argument stops the relation from creating a unique constraint on the
            // parent column and a foreign key on the child column. A line may therefore hold a
            // TS_UID that no header has, and two headers may share a TS_UID.
            this.relationHeaders_Lines = new global::System.Data.DataRelation("Headers_Lines", new global::System.Data.DataColumn[] {
                        this.tableHeaders.TS_UIDColumn}, new global::System.Data.DataColumn[] {
                        this.tableLines.TS_UIDColumn}, false);
            // Adding the relation here makes GetChildRows and GetParentRow work across Headers and
            // Lines through the name Headers_Lines.
            this.Relations.Add(this.relationHeaders_Lines);
            // Headers_Actions uses the same parent column as Headers_Lines. One header's TS_UID
            // therefore selects both its lines and its action rows.
            this.relationHeaders_Actions = new global::System.Data.DataRelation("Headers_Actions", new global::System.Data.DataColumn[] {
                        this.tableHeaders.TS_UIDColumn}, new global::System.Data.DataColumn[] {
                        this.tableActions.TS_UIDColumn}, false);
            this.Relations.Add(this.relationHeaders_Actions);
            // Lines_Actuals and Lines_Audits key on TS_LINE_UID, the per-line Guid, whereas the
            // two header relations key on TS_UID.
            this.relationLines_Actuals = new global::System.Data.DataRelation("Lines_Actuals", new global::System.Data.DataColumn[] {
                        this.tableLines.TS_LINE_UIDColumn}, new global::System.Data.DataColumn[] {
                        this.tableActuals.TS_LINE_UIDColumn}, false);
            this.Relations.Add(this.relationLines_Actuals);
            // Audits rows are reached from a line through this relation in the same way as Actuals
            // rows.
            this.relationLines_Audits = new global::System.Data.DataRelation("Lines_Audits", new global::System.Data.DataColumn[] {
                        this.tableLines.TS_LINE_UIDColumn}, new global::System.Data.DataColumn[] {
                        this.tableAudits.TS_LINE_UIDColumn}, false);
            this.Relations.Add(this.relationLines_Audits);
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class HeadersDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// Column fields are created in InitClass and rebound by name in InitVars, and each one
            /// is exposed through a read-only Column property. Those getters do no lookup, so a
            /// property returns null when InitVars ran on a table that lacks that column.
            /// </summary>
            private global::System.Data.DataColumn columnTS_UID;
            
            private global::System.Data.DataColumn columnTS_NAME;
            
            private global::System.Data.DataColumn columnTS_COMMENTS;
            
            private global::System.Data.DataColumn columnTS_CREATOR_RES_UID;
            
            /// <summary>
            /// This column and the next two are byte typed, so they hold values from 0 to 255.
            /// Setting a number such as 300 fails the conversion, and the column raises an
            /// exception.
            /// </summary>
            private global::System.Data.DataColumn columnTS_ENTRY_MODE_ENUM;
            
            private global::System.Data.DataColumn columnTS_STATUS_ENUM;
            
            private global::System.Data.DataColumn columnTS_WEEK_STARTS_ON;
            
            /// <summary>
            /// RES_UID and RES_TIMESHEET_MGR_UID are Guid columns like TS_UID, and no relation in
            /// this dataset joins them to any table.
            /// </summary>
            private global::System.Data.DataColumn columnRES_UID;
            
            private global::System.Data.DataColumn columnRES_TIMESHEET_MGR_UID;
            
            private global::System.Data.DataColumn columnTS_CACHED_RES_NAME;
            
            private global::System.Data.DataColumn columnTS_CACHED_CREATOR_RES_NAME;
            
            /// <summary>
            /// A boolean column that, like every column in this class, allows DBNull. A new row
            /// holds DBNull here rather than false until a value is assigned.
            /// </summary>
            private global::System.Data.DataColumn columnTS_IS_PROCESSED;
            
            private global::System.Data.DataColumn columnTS_IS_CONTROLLED_BY_OWNER;
            
            /// <summary>
            /// The five total columns hold stored decimal values, not expressions. Nothing in this
            /// class recomputes TS_GRAND_TOTAL_ACT_VALUE from the other totals or from Actuals
            /// rows, so each holds only what was loaded or assigned.
            /// </summary>
            private global::System.Data.DataColumn columnTS_TOTAL_ACT_VALUE;
            
            private global::System.Data.DataColumn columnTS_TOTAL_ACT_OVT_VALUE;
            
            private global::System.Data.DataColumn columnTS_TOTAL_ACT_NON_BILLABLE_VALUE;
            
            private global::System.Data.DataColumn columnTS_TOTAL_ACT_NON_BILLABLE_OVT_VALUE;
            
            private global::System.Data.DataColumn columnTS_GRAND_TOTAL_ACT_VALUE;
            
            /// <summary>
            /// Sets TableName before adding any columns. The dataset's InitVars looks the table up
            /// by this name, and WriteXml names each row element after it.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public HeadersDataTable() {
                this.TableName = "Headers";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            /// <summary>
            /// TS_UID is also the parent column of both Headers_Lines and Headers_Actions.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_UIDColumn {
                get {
                    return this.columnTS_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_NAMEColumn {
                get {
                    return this.columnTS_NAME;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_COMMENTSColumn {
                get {
                    return this.columnTS_COMMENTS;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_CREATOR_RES_UIDColumn {
                get {
                    return this.columnTS_CREATOR_RES_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_ENTRY_MODE_ENUMColumn {
                get {
                    return this.columnTS_ENTRY_MODE_ENUM;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_STATUS_ENUMColumn {
                get {
                    return this.columnTS_STATUS_ENUM;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_WEEK_STARTS_ONColumn {
                get {
                    return this.columnTS_WEEK_STARTS_ON;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn RES_UIDColumn {
                get {
                    return this.columnRES_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn RES_TIMESHEET_MGR_UIDColumn {
                get {
                    return this.columnRES_TIMESHEET_MGR_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_CACHED_RES_NAMEColumn {
                get {
                    return this.columnTS_CACHED_RES_NAME;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_CACHED_CREATOR_RES_NAMEColumn {
                get {
                    return this.columnTS_CACHED_CREATOR_RES_NAME;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_IS_PROCESSEDColumn {
                get {
                    return this.columnTS_IS_PROCESSED;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_IS_CONTROLLED_BY_OWNERColumn {
                get {
                    return this.columnTS_IS_CONTROLLED_BY_OWNER;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_TOTAL_ACT_VALUEColumn {
                get {
                    return this.columnTS_TOTAL_ACT_VALUE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_TOTAL_ACT_OVT_VALUEColumn {
                get {
                    return this.columnTS_TOTAL_ACT_OVT_VALUE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_TOTAL_ACT_NON_BILLABLE_VALUEColumn {
                get {
                    return this.columnTS_TOTAL_ACT_NON_BILLABLE_VALUE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_TOTAL_ACT_NON_BILLABLE_OVT_VALUEColumn {
                get {
                    return this.columnTS_TOTAL_ACT_NON_BILLABLE_OVT_VALUE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_GRAND_TOTAL_ACT_VALUEColumn {
                get {
                    return this.columnTS_GRAND_TOTAL_ACT_VALUE;
                }
            }
            
            /// <summary>
            /// Counts every entry in Rows, including rows marked Deleted that have not yet been
            /// accepted. It can therefore exceed the number of rows that hold current data.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// Casts the row at a position to HeadersRow. The cast holds because NewRowFromBuilder
            /// creates every row of this table as a HeadersRow. An index below zero, or at or above
            /// Count, makes Rows throw.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public HeadersRow this[int index] {
                get {
                    return ((HeadersRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// Attaches a row made by NewHeadersRow on this table. Rows.Add throws if the row
            /// already sits in a Rows collection or was created by another table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddHeadersRow(HeadersRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Walks Rows and yields untyped objects that callers cast to HeadersRow. Rows marked
            /// Deleted are included.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            /// <summary>
            /// Copies the columns without any rows, then InitVars points the column fields at the
            /// copy's own columns so the typed Column properties work on the clone.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                HeadersDataTable cln = ((HeadersDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// DataTable calls this when it needs a fresh instance, as during Clone. The copy
            /// therefore keeps the HeadersDataTable type, and the cast in Clone succeeds.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new HeadersDataTable();
            }
            
            /// <summary>
            /// Re-reads each of the eighteen column fields by its exact name from Columns. A column
            /// that is missing leaves its field null, and the matching Column property then returns
            /// null.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnTS_UID = base.Columns["TS_UID"];
                this.columnTS_NAME = base.Columns["TS_NAME"];
                this.columnTS_COMMENTS = base.Columns["TS_COMMENTS"];
                this.columnTS_CREATOR_RES_UID = base.Columns["TS_CREATOR_RES_UID"];
                this.columnTS_ENTRY_MODE_ENUM = base.Columns["TS_ENTRY_MODE_ENUM"];
                this.columnTS_STATUS_ENUM = base.Columns["TS_STATUS_ENUM"];
                this.columnTS_WEEK_STARTS_ON = base.Columns["TS_WEEK_STARTS_ON"];
                this.columnRES_UID = base.Columns["RES_UID"];
                this.columnRES_TIMESHEET_MGR_UID = base.Columns["RES_TIMESHEET_MGR_UID"];
                this.columnTS_CACHED_RES_NAME = base.Columns["TS_CACHED_RES_NAME"];
                this.columnTS_CACHED_CREATOR_RES_NAME = base.Columns["TS_CACHED_CREATOR_RES_NAME"];
                this.columnTS_IS_PROCESSED = base.Columns["TS_IS_PROCESSED"];
                this.columnTS_IS_CONTROLLED_BY_OWNER = base.Columns["TS_IS_CONTROLLED_BY_OWNER"];
                this.columnTS_TOTAL_ACT_VALUE = base.Columns["TS_TOTAL_ACT_VALUE"];
                this.columnTS_TOTAL_ACT_OVT_VALUE = base.Columns["TS_TOTAL_ACT_OVT_VALUE"];
                this.columnTS_TOTAL_ACT_NON_BILLABLE_VALUE = base.Columns["TS_TOTAL_ACT_NON_BILLABLE_VALUE"];
                this.columnTS_TOTAL_ACT_NON_BILLABLE_OVT_VALUE = base.Columns["TS_TOTAL_ACT_NON_BILLABLE_OVT_VALUE"];
                this.columnTS_GRAND_TOTAL_ACT_VALUE = base.Columns["TS_GRAND_TOTAL_ACT_VALUE"];
            }
            
            /// <summary>
            /// Adds the eighteen columns in declaration order, which fixes their ordinals: TS_UID
            /// is column 0 and TS_GRAND_TOTAL_ACT_VALUE is column 17. Each column passes a null
            /// expression, so values are stored rather than computed. MappingType.Element writes
            /// each value in XML as a child element rather than an attribute.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                // No column here sets a default value, uniqueness or a primary key. Duplicate
                // TS_UID values and empty cells are therefore accepted, and Rows.Find has no key
                // to search on.
                this.columnTS_UID = new global::System.Data.DataColumn("TS_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_UID);
                this.columnTS_NAME = new global::System.Data.DataColumn("TS_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_NAME);
                this.columnTS_COMMENTS = new global::System.Data.DataColumn("TS_COMMENTS", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_COMMENTS);
                this.columnTS_CREATOR_RES_UID = new global::System.Data.DataColumn("TS_CREATOR_RES_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_CREATOR_RES_UID);
                this.columnTS_ENTRY_MODE_ENUM = new global::System.Data.DataColumn("TS_ENTRY_MODE_ENUM", typeof(byte), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_ENTRY_MODE_ENUM);
                this.columnTS_STATUS_ENUM = new global::System.Data.DataColumn("TS_STATUS_ENUM", typeof(byte), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_STATUS_ENUM);
                this.columnTS_WEEK_STARTS_ON = new global::System.Data.DataColumn("TS_WEEK_STARTS_ON", typeof(byte), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_WEEK_STARTS_ON);
                this.columnRES_UID = new global::System.Data.DataColumn("RES_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnRES_UID);
                this.columnRES_TIMESHEET_MGR_UID = new global::System.Data.DataColumn("RES_TIMESHEET_MGR_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnRES_TIMESHEET_MGR_UID);
                this.columnTS_CACHED_RES_NAME = new global::System.Data.DataColumn("TS_CACHED_RES_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_CACHED_RES_NAME);
                this.columnTS_CACHED_CREATOR_RES_NAME = new global::System.Data.DataColumn("TS_CACHED_CREATOR_RES_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_CACHED_CREATOR_RES_NAME);
                this.columnTS_IS_PROCESSED = new global::System.Data.DataColumn("TS_IS_PROCESSED", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_IS_PROCESSED);
                this.columnTS_IS_CONTROLLED_BY_OWNER = new global::System.Data.DataColumn("TS_IS_CONTROLLED_BY_OWNER", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_IS_CONTROLLED_BY_OWNER);
                this.columnTS_TOTAL_ACT_VALUE = new global::System.Data.DataColumn("TS_TOTAL_ACT_VALUE", typeof(decimal), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_TOTAL_ACT_VALUE);
                this.columnTS_TOTAL_ACT_OVT_VALUE = new global::System.Data.DataColumn("TS_TOTAL_ACT_OVT_VALUE", typeof(decimal), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_TOTAL_ACT_OVT_VALUE);
                this.columnTS_TOTAL_ACT_NON_BILLABLE_VALUE = new global::System.Data.DataColumn("TS_TOTAL_ACT_NON_BILLABLE_VALUE", typeof(decimal), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_TOTAL_ACT_NON_BILLABLE_VALUE);
                this.columnTS_TOTAL_ACT_NON_BILLABLE_OVT_VALUE = new global::System.Data.DataColumn("TS_TOTAL_ACT_NON_BILLABLE_OVT_VALUE", typeof(decimal), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_TOTAL_ACT_NON_BILLABLE_OVT_VALUE);
                this.columnTS_GRAND_TOTAL_ACT_VALUE = new global::System.Data.DataColumn("TS_GRAND_TOTAL_ACT_VALUE", typeof(decimal), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_GRAND_TOTAL_ACT_VALUE);
            }
            
            /// <summary>
            /// Creates a detached row with this table's schema, with every cell set to DBNull. The
            /// row joins the table only when it is passed to AddHeadersRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public HeadersRow NewHeadersRow() {
                return ((HeadersRow)(this.NewRow()));
            }
            
            /// <summary>
            /// NewRow and row loading call this to build each row, which is why every row of this
            /// table is a HeadersRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new HeadersRow(builder);
            }
            
            /// <summary>
            /// Tells DataTable which element type to use for the row arrays it creates, so arrays
            /// returned by methods such as Select hold HeadersRow objects.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(HeadersRow);
            }
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class LinesDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// TS_LINE_UID identifies a line and is the parent column for Actuals and Audits.
            /// TS_UID below is the child column that links the line to its header.
            /// </summary>
            private global::System.Data.DataColumn columnTS_LINE_UID;
            
            private global::System.Data.DataColumn columnTS_UID;
            
            private global::System.Data.DataColumn columnASSN_UID;
            
            private global::System.Data.DataColumn columnTASK_UID;
            
            private global::System.Data.DataColumn columnPROJ_UID;
            
            private global::System.Data.DataColumn columnTS_LINE_CLASS_UID;
            
            private global::System.Data.DataColumn columnTS_LINE_COMMENT;
            
            /// <summary>
            /// Byte typed, so only values from 0 to 255 are accepted. TS_LINE_STATUS follows the
            /// same rule.
            /// </summary>
            private global::System.Data.DataColumn columnTS_LINE_VALIDATION_TYPE;
            
            private global::System.Data.DataColumn columnTS_LINE_CACHED_ASSIGN_NAME;
            
            private global::System.Data.DataColumn columnTS_LINE_CACHED_PROJ_NAME;
            
            /// <summary>
            /// This column and the next two are typed string. Sorting or comparing them is textual,
            /// so "10" sorts before "9", and a filter on TS_LINE_IS_CACHED compares string values.
            /// </summary>
            private global::System.Data.DataColumn columnTS_LINE_CACHED_PROJ_REVISION_COUNTER;
            
            private global::System.Data.DataColumn columnTS_LINE_CACHED_PROJ_REVISION_RANK;
            
            private global::System.Data.DataColumn columnTS_LINE_IS_CACHED;
            
            /// <summary>
            /// A stored decimal. It is not computed from the Actuals rows that belong to this line.
            /// </summary>
            private global::System.Data.DataColumn columnTS_LINE_ACT_SUM_VALUE;
            
            private global::System.Data.DataColumn columnTS_LINE_STATUS;
            
            /// <summary>
            /// Sets TableName to Lines, the name that the dataset's InitVars looks up and that
            /// WriteXml uses for each row element.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public LinesDataTable() {
                this.TableName = "Lines";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            /// <summary>
            /// Parent column of both Lines_Actuals and Lines_Audits.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_LINE_UIDColumn {
                get {
                    return this.columnTS_LINE_UID;
                }
            }
            
            /// <summary>
            /// Child column of Headers_Lines. With no constraint, it may hold a TS_UID that no
            /// header has, and GetParentRow then returns null.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_UIDColumn {
                get {
                    return this.columnTS_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ASSN_UIDColumn {
                get {
                    return this.columnASSN_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TASK_UIDColumn {
                get {
                    return this.columnTASK_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PROJ_UIDColumn {
                get {
                    return this.columnPROJ_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_LINE_CLASS_UIDColumn {
                get {
                    return this.columnTS_LINE_CLASS_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_LINE_COMMENTColumn {
                get {
                    return this.columnTS_LINE_COMMENT;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_LINE_VALIDATION_TYPEColumn {
                get {
                    return this.columnTS_LINE_VALIDATION_TYPE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_LINE_CACHED_ASSIGN_NAMEColumn {
                get {
                    return this.columnTS_LINE_CACHED_ASSIGN_NAME;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_LINE_CACHED_PROJ_NAMEColumn {
                get {
                    return this.columnTS_LINE_CACHED_PROJ_NAME;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_LINE_CACHED_PROJ_REVISION_COUNTERColumn {
                get {
                    return this.columnTS_LINE_CACHED_PROJ_REVISION_COUNTER;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_LINE_CACHED_PROJ_REVISION_RANKColumn {
                get {
                    return this.columnTS_LINE_CACHED_PROJ_REVISION_RANK;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_LINE_IS_CACHEDColumn {
                get {
                    return this.columnTS_LINE_IS_CACHED;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_LINE_ACT_SUM_VALUEColumn {
                get {
                    return this.columnTS_LINE_ACT_SUM_VALUE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_LINE_STATUSColumn {
                get {
                    return this.columnTS_LINE_STATUS;
                }
            }
            
            /// <summary>
            /// Includes rows marked Deleted that have not been accepted, as in the Headers table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// The cast holds because NewRowFromBuilder builds every row here as a LinesRow. An
            /// index out of range throws from Rows.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public LinesRow this[int index] {
                get {
                    return ((LinesRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// Rows.Add throws if the row already sits in a Rows collection or came from a
            /// different table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddLinesRow(LinesRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Yields untyped rows, including deleted ones, that callers cast to LinesRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            /// <summary>
            /// Copies the schema without rows and rebinds the fifteen column fields on the copy.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                LinesDataTable cln = ((LinesDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// Keeps clones typed as LinesDataTable so the cast in Clone succeeds.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new LinesDataTable();
            }
            
            /// <summary>
            /// Rebinds the fifteen column fields by exact name. An absent column leaves its
            /// property returning null.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnTS_LINE_UID = base.Columns["TS_LINE_UID"];
                this.columnTS_UID = base.Columns["TS_UID"];
                this.columnASSN_UID = base.Columns["ASSN_UID"];
                this.columnTASK_UID = base.Columns["TASK_UID"];
                this.columnPROJ_UID = base.Columns["PROJ_UID"];
                this.columnTS_LINE_CLASS_UID = base.Columns["TS_LINE_CLASS_UID"];
                this.columnTS_LINE_COMMENT = base.Columns["TS_LINE_COMMENT"];
                this.columnTS_LINE_VALIDATION_TYPE = base.Columns["TS_LINE_VALIDATION_TYPE"];
                this.columnTS_LINE_CACHED_ASSIGN_NAME = base.Columns["TS_LINE_CACHED_ASSIGN_NAME"];
                this.columnTS_LINE_CACHED_PROJ_NAME = base.Columns["TS_LINE_CACHED_PROJ_NAME"];
                this.columnTS_LINE_CACHED_PROJ_REVISION_COUNTER = base.Columns["TS_LINE_CACHED_PROJ_REVISION_COUNTER"];
                this.columnTS_LINE_CACHED_PROJ_REVISION_RANK = base.Columns["TS_LINE_CACHED_PROJ_REVISION_RANK"];
                this.columnTS_LINE_IS_CACHED = base.Columns["TS_LINE_IS_CACHED"];
                this.columnTS_LINE_ACT_SUM_VALUE = base.Columns["TS_LINE_ACT_SUM_VALUE"];
                this.columnTS_LINE_STATUS = base.Columns["TS_LINE_STATUS"];
            }
            
            /// <summary>
            /// Adds fifteen columns whose order fixes their ordinals: TS_LINE_UID is 0, TS_UID is
            /// 1, and the six Guid columns come first. Every column is stored, allows DBNull and
            /// has no default value.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                // No column is unique and no primary key is set, so two lines may share a
                // TS_LINE_UID. Each relation then matches child rows to both of those lines.
                this.columnTS_LINE_UID = new global::System.Data.DataColumn("TS_LINE_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_LINE_UID);
                this.columnTS_UID = new global::System.Data.DataColumn("TS_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_UID);
                this.columnASSN_UID = new global::System.Data.DataColumn("ASSN_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnASSN_UID);
                this.columnTASK_UID = new global::System.Data.DataColumn("TASK_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTASK_UID);
                this.columnPROJ_UID = new global::System.Data.DataColumn("PROJ_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPROJ_UID);
                this.columnTS_LINE_CLASS_UID = new global::System.Data.DataColumn("TS_LINE_CLASS_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_LINE_CLASS_UID);
                this.columnTS_LINE_COMMENT = new global::System.Data.DataColumn("TS_LINE_COMMENT", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_LINE_COMMENT);
                this.columnTS_LINE_VALIDATION_TYPE = new global::System.Data.DataColumn("TS_LINE_VALIDATION_TYPE", typeof(byte), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_LINE_VALIDATION_TYPE);
                this.columnTS_LINE_CACHED_ASSIGN_NAME = new global::System.Data.DataColumn("TS_LINE_CACHED_ASSIGN_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_LINE_CACHED_ASSIGN_NAME);
                this.columnTS_LINE_CACHED_PROJ_NAME = new global::System.Data.DataColumn("TS_LINE_CACHED_PROJ_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_LINE_CACHED_PROJ_NAME);
                this.columnTS_LINE_CACHED_PROJ_REVISION_COUNTER = new global::System.Data.DataColumn("TS_LINE_CACHED_PROJ_REVISION_COUNTER", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_LINE_CACHED_PROJ_REVISION_COUNTER);
                this.columnTS_LINE_CACHED_PROJ_REVISION_RANK = new global::System.Data.DataColumn("TS_LINE_CACHED_PROJ_REVISION_RANK", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_LINE_CACHED_PROJ_REVISION_RANK);
                this.columnTS_LINE_IS_CACHED = new global::System.Data.DataColumn("TS_LINE_IS_CACHED", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_LINE_IS_CACHED);
                this.columnTS_LINE_ACT_SUM_VALUE = new global::System.Data.DataColumn("TS_LINE_ACT_SUM_VALUE", typeof(decimal), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_LINE_ACT_SUM_VALUE);
                this.columnTS_LINE_STATUS = new global::System.Data.DataColumn("TS_LINE_STATUS", typeof(byte), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_LINE_STATUS);
            }
            
            /// <summary>
            /// Returns a detached LinesRow with every cell set to DBNull. The row joins the table
            /// only through AddLinesRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public LinesRow NewLinesRow() {
                return ((LinesRow)(this.NewRow()));
            }
            
            /// <summary>
            /// Builds every row of this table as a LinesRow, for both NewRow and row loading.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new LinesRow(builder);
            }
            
            /// <summary>
            /// Row arrays created by this table, such as the results of Select, hold LinesRow
            /// elements.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(LinesRow);
            }
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class ActualsDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// Child column of Lines_Actuals. With no constraint, an Actuals row may hold a
            /// TS_LINE_UID that no line has, and GetParentRow then returns null.
            /// </summary>
            private global::System.Data.DataColumn columnTS_LINE_UID;
            
            private global::System.Data.DataColumn columnTS_ACT_START_DATE;
            
            private global::System.Data.DataColumn columnTS_ACT_FINISH_DATE;
            
            /// <summary>
            /// TS_ACT_VALUE and TS_ACT_OVT_VALUE also have typed decimal properties on ActualsRow,
            /// which throw when the cell is DBNull.
            /// </summary>
            private global::System.Data.DataColumn columnTS_ACT_VALUE;
            
            private global::System.Data.DataColumn columnTS_ACT_OVT_VALUE;
            
            private global::System.Data.DataColumn columnTS_ACT_PLAN_VALUE;
            
            private global::System.Data.DataColumn columnTS_ACT_COMMENT;
            
            /// <summary>
            /// Sets TableName to Actuals, the name that the dataset's InitVars looks up.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ActualsDataTable() {
                this.TableName = "Actuals";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_LINE_UIDColumn {
                get {
                    return this.columnTS_LINE_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_ACT_START_DATEColumn {
                get {
                    return this.columnTS_ACT_START_DATE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_ACT_FINISH_DATEColumn {
                get {
                    return this.columnTS_ACT_FINISH_DATE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_ACT_VALUEColumn {
                get {
                    return this.columnTS_ACT_VALUE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_ACT_OVT_VALUEColumn {
                get {
                    return this.columnTS_ACT_OVT_VALUE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_ACT_PLAN_VALUEColumn {
                get {
                    return this.columnTS_ACT_PLAN_VALUE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_ACT_COMMENTColumn {
                get {
                    return this.columnTS_ACT_COMMENT;
                }
            }
            
            /// <summary>
            /// Counts Rows, including rows marked Deleted that have not been accepted.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// The cast holds because NewRowFromBuilder creates every row here as an ActualsRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ActualsRow this[int index] {
                get {
                    return ((ActualsRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// Rows.Add throws if the row already sits in a Rows collection or came from a
            /// different table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddActualsRow(ActualsRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Yields untyped rows, including deleted ones.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            /// <summary>
            /// Copies the schema without rows, then rebinds the seven column fields on the copy so
            /// the typed properties of ActualsRow find their columns.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                ActualsDataTable cln = ((ActualsDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// Keeps clones typed as ActualsDataTable.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new ActualsDataTable();
            }
            
            /// <summary>
            /// Rebinds the seven column fields by name. ActualsRow reaches its columns through
            /// these fields, so each must be set before its properties are used.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnTS_LINE_UID = base.Columns["TS_LINE_UID"];
                this.columnTS_ACT_START_DATE = base.Columns["TS_ACT_START_DATE"];
                this.columnTS_ACT_FINISH_DATE = base.Columns["TS_ACT_FINISH_DATE"];
                this.columnTS_ACT_VALUE = base.Columns["TS_ACT_VALUE"];
                this.columnTS_ACT_OVT_VALUE = base.Columns["TS_ACT_OVT_VALUE"];
                this.columnTS_ACT_PLAN_VALUE = base.Columns["TS_ACT_PLAN_VALUE"];
                this.columnTS_ACT_COMMENT = base.Columns["TS_ACT_COMMENT"];
            }
            
            /// <summary>
            /// Adds seven columns: TS_LINE_UID is ordinal 0, the two DateTime columns come next,
            /// then three decimal columns, and TS_ACT_COMMENT is ordinal 6. Every column is stored
            /// and allows DBNull.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                this.columnTS_LINE_UID = new global::System.Data.DataColumn("TS_LINE_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_LINE_UID);
                this.columnTS_ACT_START_DATE = new global::System.Data.DataColumn("TS_ACT_START_DATE", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_ACT_START_DATE);
                this.columnTS_ACT_FINISH_DATE = new global::System.Data.DataColumn("TS_ACT_FINISH_DATE", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_ACT_FINISH_DATE);
                this.columnTS_ACT_VALUE = new global::System.Data.DataColumn("TS_ACT_VALUE", typeof(decimal), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_ACT_VALUE);
                this.columnTS_ACT_OVT_VALUE = new global::System.Data.DataColumn("TS_ACT_OVT_VALUE", typeof(decimal), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_ACT_OVT_VALUE);
                this.columnTS_ACT_PLAN_VALUE = new global::System.Data.DataColumn("TS_ACT_PLAN_VALUE", typeof(decimal), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_ACT_PLAN_VALUE);
                this.columnTS_ACT_COMMENT = new global::System.Data.DataColumn("TS_ACT_COMMENT", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_ACT_COMMENT);
            }
            
            /// <summary>
            /// New rows start with DBNull in every cell, so reading ActualsRow.TS_ACT_VALUE before
            /// it is set throws StrongTypingException.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ActualsRow NewActualsRow() {
                return ((ActualsRow)(this.NewRow()));
            }
            
            /// <summary>
            /// Builds each row of this table as an ActualsRow for both NewRow and loading.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new ActualsRow(builder);
            }
            
            /// <summary>
            /// Row arrays created by this table hold ActualsRow elements.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(ActualsRow);
            }
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class ActionsDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// The table's only column. Each row carries just the TS_UID of a header and is the
            /// child side of Headers_Actions, which has no constraint, so the value need not match
            /// any header.
            /// </summary>
            private global::System.Data.DataColumn columnTS_UID;
            
            /// <summary>
            /// Sets TableName to Actions, the name that the dataset's InitVars looks up.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ActionsDataTable() {
                this.TableName = "Actions";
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
            
            /// <summary>
            /// Counts Rows, including rows marked Deleted that have not been accepted.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// The cast holds because every row here is built as an ActionsRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ActionsRow this[int index] {
                get {
                    return ((ActionsRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// Rows.Add throws if the row already sits in a Rows collection or came from a
            /// different table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddActionsRow(ActionsRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Yields untyped rows, including deleted ones.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            /// <summary>
            /// Copies the single-column schema and rebinds columnTS_UID on the copy.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                ActionsDataTable cln = ((ActionsDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// Keeps clones typed as ActionsDataTable.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new ActionsDataTable();
            }
            
            /// <summary>
            /// Rebinds the single TS_UID column field. The field is null if no column of that name
            /// exists.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnTS_UID = base.Columns["TS_UID"];
            }
            
            /// <summary>
            /// Adds TS_UID at ordinal 0 as a stored Guid column that allows DBNull and may repeat.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                this.columnTS_UID = new global::System.Data.DataColumn("TS_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_UID);
            }
            
            /// <summary>
            /// Returns a detached ActionsRow with TS_UID set to DBNull.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ActionsRow NewActionsRow() {
                return ((ActionsRow)(this.NewRow()));
            }
            
            /// <summary>
            /// Builds each row of this table as an ActionsRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new ActionsRow(builder);
            }
            
            /// <summary>
            /// Row arrays created by this table hold ActionsRow elements.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(ActionsRow);
            }
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class AuditsDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// The table's only column. Each row carries just the TS_LINE_UID of a line and is the
            /// child side of Lines_Audits, with no constraint on the value.
            /// </summary>
            private global::System.Data.DataColumn columnTS_LINE_UID;
            
            /// <summary>
            /// Sets TableName to Audits, the name that the dataset's InitVars looks up.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public AuditsDataTable() {
                this.TableName = "Audits";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TS_LINE_UIDColumn {
                get {
                    return this.columnTS_LINE_UID;
                }
            }
            
            /// <summary>
            /// Counts Rows, including rows marked Deleted that have not been accepted.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// The cast holds because every row here is built as an AuditsRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public AuditsRow this[int index] {
                get {
                    return ((AuditsRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// Rows.Add throws if the row already sits in a Rows collection or came from a
            /// different table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddAuditsRow(AuditsRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Yields untyped rows, including deleted ones.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            /// <summary>
            /// Copies the single-column schema and rebinds columnTS_LINE_UID on the copy.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                AuditsDataTable cln = ((AuditsDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// Keeps clones typed as AuditsDataTable.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new AuditsDataTable();
            }
            
            /// <summary>
            /// Rebinds the single TS_LINE_UID column field. The field is null if no column of that
            /// name exists.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnTS_LINE_UID = base.Columns["TS_LINE_UID"];
            }
            
            /// <summary>
            /// Adds TS_LINE_UID at ordinal 0 as a stored Guid column that allows DBNull and may
            /// repeat.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                this.columnTS_LINE_UID = new global::System.Data.DataColumn("TS_LINE_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTS_LINE_UID);
            }
            
            /// <summary>
            /// Returns a detached AuditsRow with TS_LINE_UID set to DBNull.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public AuditsRow NewAuditsRow() {
                return ((AuditsRow)(this.NewRow()));
            }
            
            /// <summary>
            /// Builds each row of this table as an AuditsRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new AuditsRow(builder);
            }
            
            /// <summary>
            /// Row arrays created by this table hold AuditsRow elements.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(AuditsRow);
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public partial class HeadersRow : global::System.Data.DataRow {
            
            /// <summary>
            /// The owning table, cast once when the row is built.
            /// </summary>
            private HeadersDataTable tableHeaders;
            
            /// <summary>
            /// Only code in this assembly can call this constructor. Rows are made through
            /// NewRowFromBuilder, which passes the builder that ties the row to its table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal HeadersRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                // The base constructor has already set Table from the builder, so the cast finds
                // the HeadersDataTable that created the row.
                this.tableHeaders = ((HeadersDataTable)(this.Table));
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public class ActionsRow : global::System.Data.DataRow {
            
            /// <summary>
            /// The owning Actions table, cast once in the constructor.
            /// </summary>
            private ActionsDataTable tableActions;
            
            /// <summary>
            /// Reached only through ActionsDataTable.NewRowFromBuilder, which passes the builder
            /// for that table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal ActionsRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                // Table is set by the base constructor before this cast runs.
                this.tableActions = ((ActionsDataTable)(this.Table));
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public class AuditsRow : global::System.Data.DataRow {
            
            /// <summary>
            /// The owning Audits table, cast once in the constructor.
            /// </summary>
            private AuditsDataTable tableAudits;
            
            /// <summary>
            /// Reached only through AuditsDataTable.NewRowFromBuilder, which passes the builder for
            /// that table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal AuditsRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                // Table is set by the base constructor before this cast runs.
                this.tableAudits = ((AuditsDataTable)(this.Table));
            }
        }
            
        public partial class ActualsRow {
            
            /// <summary>
            /// Reads and writes the TS_ACT_VALUE cell as a decimal. Casting a DBNull cell to
            /// decimal throws InvalidCastException, which the getter rethrows as
            /// StrongTypingException with the original exception as its inner exception. The setter
            /// stores the value through the column indexer.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal TS_ACT_VALUE {
                get {
                    try {
                        // The column comes from the owning table's cached accessor rather than a
                        // lookup by name, so it depends on that table's column fields being bound.
                        return ((decimal)(this[this.tableActuals.TS_ACT_VALUEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        // The column is decimal typed, so a cell holds either a decimal or DBNull,
                        // and a failed cast here means DBNull, as the message says.
                        throw new global::System.Data.StrongTypingException("The value for column \'TS_ACT_VALUE\' in table \'Actuals\' is DBNull.", e);
                    }
                }
                set {
                    // Assigning a decimal replaces any DBNull. The property accepts only decimal,
                    // so clearing the cell back to DBNull needs the row indexer.
                    this[this.tableActuals.TS_ACT_VALUEColumn] = value;
                }
            }
            
            /// <summary>
            /// Works like TS_ACT_VALUE for the overtime column. Reading a DBNull cell throws
            /// StrongTypingException that wraps the cast failure.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal TS_ACT_OVT_VALUE {
                get {
                    try {
                        // Looks the column up through the table's cached TS_ACT_OVT_VALUEColumn
                        // accessor.
                        return ((decimal)(this[this.tableActuals.TS_ACT_OVT_VALUEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        // Reached only when the cell holds DBNull, because the decimal column
                        // stores nothing else.
                        throw new global::System.Data.StrongTypingException("The value for column \'TS_ACT_OVT_VALUE\' in table \'Actuals\' is DBNull.", e);
                    }
                }
                set {
                    // Stores the decimal through the column indexer and replaces any DBNull in the
                    // cell.
                    this[this.tableActuals.TS_ACT_OVT_VALUEColumn] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
