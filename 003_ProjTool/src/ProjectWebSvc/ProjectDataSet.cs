/*
 * Defines a typed ADO.NET DataSet that holds three tables (Project, Task and ProjectCustomFields),
 * each with fixed typed columns and a row class whose properties read and write those columns. The
 * constructor runs InitClass between BeginInit and EndInit. InitClass builds each table, and each
 * table's constructor adds its columns, so the set's table fields and each table's column fields
 * are references into the Tables and Columns collections. After a Clone, the InitVars methods look
 * those references up again by name in the copy. Rows come from each table's NewXRow, which goes
 * through NewRowFromBuilder to yield the typed row, and are then stored with AddXRow. Row getters
 * turn a DBNull cell into a StrongTypingException that names the column.
 */
#pragma warning disable 1591

namespace ProjTool.ProjectWebSvc {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    [global::System.Serializable()]
    [global::System.ComponentModel.DesignerCategoryAttribute("code")]
    [global::System.ComponentModel.ToolboxItem(true)]
    [global::System.Xml.Serialization.XmlRootAttribute("ProjectDataSet")]
    [global::System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")]
    public partial class ProjectDataSet : global::System.Data.DataSet {
        
        /// <summary>
        /// Cached reference to the table named "Project" in Tables. It is set by InitClass in the
        /// constructor and again by InitVars after Clone, so the Project property can return it
        /// without a lookup by name.
        /// </summary>
        private ProjectDataTable tableProject;
        
        /// <summary>
        /// Cached reference to the table named "Task". It is set and refreshed the same way as
        /// tableProject.
        /// </summary>
        private TaskDataTable tableTask;
        
        /// <summary>
        /// Cached reference to the table named "ProjectCustomFields". It is set and refreshed the
        /// same way as tableProject.
        /// </summary>
        private ProjectCustomFieldsDataTable tableProjectCustomFields;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public ProjectDataSet() {
            // Brackets table creation as an initialization phase; the set is ready for use only
            // once EndInit has run, which happens before the constructor returns.
            this.BeginInit();
            this.InitClass();
            this.EndInit();
        }
        
        /// <summary>
        /// Returns the cached field with no lookup, so after Clone it is correct only because Clone
        /// calls InitVars. Browsable(false) hides it from property grids, and
        /// DesignerSerializationVisibility.Content tells the designer to serialize the table's
        /// contents rather than the reference.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public ProjectDataTable Project {
            get {
                return this.tableProject;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public TaskDataTable Task {
            get {
                return this.tableTask;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public ProjectCustomFieldsDataTable ProjectCustomFields {
            get {
                return this.tableProjectCustomFields;
            }
        }
        
        /// <summary>
        /// Produces a copy with the same tables and columns but no rows.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override global::System.Data.DataSet Clone() {
            // The cast holds because the base copy is created with this set's runtime type.
            ProjectDataSet cln = ((ProjectDataSet)(base.Clone()));
            // Points the copy's typed fields at the tables held in the copy's own Tables
            // collection, found by name, so properties such as Task return the copy's tables and
            // not this set's.
            cln.InitVars();
            return cln;
        }
        
        /// <summary>
        /// Re-reads each typed table field from Tables by name and then lets each table re-read its
        /// own column fields. Clone depends on this step, and the fields are only correct after it
        /// has run.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        internal void InitVars() {
            // Tables["Project"] yields null when no table has that name, so the null check below
            // skips InitVars in that case and the field stays null.
            this.tableProject = ((ProjectDataTable)(base.Tables["Project"]));
            if ((this.tableProject != null)) {
                this.tableProject.InitVars();
            }
            // Same lookup for "Task"; the name must match the TableName set in the TaskDataTable
            // constructor.
            this.tableTask = ((TaskDataTable)(base.Tables["Task"]));
            if ((this.tableTask != null)) {
                this.tableTask.InitVars();
            }
            // Same lookup for "ProjectCustomFields"; the name must match the TableName set in the
            // ProjectCustomFieldsDataTable constructor.
            this.tableProjectCustomFields = ((ProjectCustomFieldsDataTable)(base.Tables["ProjectCustomFields"]));
            if ((this.tableProjectCustomFields != null)) {
                this.tableProjectCustomFields.InitVars();
            }
        }
        
        /// <summary>
        /// Sets the set-level XML and serialization options, then creates the three tables and
        /// registers them. Tables fills in the order Project, Task, ProjectCustomFields, so their
        /// indexes in Tables are 0, 1 and 2.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void InitClass() {
            // DataSetName is used as the root element name when the set is written as XML.
            this.DataSetName = "ProjectDataSet";
            // An empty prefix means elements are written without a namespace prefix.
            this.Prefix = "";
            // Element names in XML read or written by this set are matched together with this
            // namespace, so it has to agree with the namespace of the documents exchanged.
            this.Namespace = "http://schemas.microsoft.com/office/project/server/webservices/ProjectDataSet/";
            // Any unique or foreign-key constraints on the tables are checked as rows change.
            // Turning this back on after it has been switched off re-validates all rows and throws
            // ConstraintException on a violation.
            this.EnforceConstraints = true;
            // When the set is serialized, the schema travels with the data, so a receiver can
            // rebuild the tables and columns as well as the rows.
            this.SchemaSerializationMode = global::System.Data.SchemaSerializationMode.IncludeSchema;
            // Each table's own constructor has already added its columns, so every table is
            // complete when it is added to Tables.
            this.tableProject = new ProjectDataTable();
            base.Tables.Add(this.tableProject);
            this.tableTask = new TaskDataTable();
            base.Tables.Add(this.tableTask);
            this.tableProjectCustomFields = new ProjectCustomFieldsDataTable();
            base.Tables.Add(this.tableProjectCustomFields);
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class ProjectDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// Cached column references let each row property index by DataColumn instead of by
            /// name. PROJ_UID holds a Guid.
            /// </summary>
            private global::System.Data.DataColumn columnPROJ_UID;
            
            /// <summary>
            /// String column; an empty string is a real value and differs from DBNull.
            /// </summary>
            private global::System.Data.DataColumn columnPROJ_NAME;
            
            /// <summary>
            /// Int column.
            /// </summary>
            private global::System.Data.DataColumn columnPROJ_TYPE;
            
            /// <summary>
            /// Guid column; ProjectRow offers IsProjectOwnerIDNull to test it before reading.
            /// </summary>
            private global::System.Data.DataColumn columnProjectOwnerID;
            
            /// <summary>
            /// String column.
            /// </summary>
            private global::System.Data.DataColumn columnPROJ_CHECKOUTBY_NAME;
            
            /// <summary>
            /// Int column; the matching row property unboxes it as int.
            /// </summary>
            private global::System.Data.DataColumn columnPROJ_OPT_MINUTES_PER_DAY;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ProjectDataTable() {
                // The name must be "Project" because ProjectDataSet.InitVars finds this table
                // under that name.
                this.TableName = "Project";
                // Column creation runs between BeginInit and EndInit, so the table is ready for
                // use only after the constructor returns.
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            /// <summary>
            /// Returns the cached column, which ProjectRow uses as its indexer key. After Clone it
            /// is the copy's column because Clone calls InitVars.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PROJ_UIDColumn {
                get {
                    return this.columnPROJ_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PROJ_NAMEColumn {
                get {
                    return this.columnPROJ_NAME;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PROJ_TYPEColumn {
                get {
                    return this.columnPROJ_TYPE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ProjectOwnerIDColumn {
                get {
                    return this.columnProjectOwnerID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PROJ_CHECKOUTBY_NAMEColumn {
                get {
                    return this.columnPROJ_CHECKOUTBY_NAME;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn PROJ_OPT_MINUTES_PER_DAYColumn {
                get {
                    return this.columnPROJ_OPT_MINUTES_PER_DAY;
                }
            }
            
            /// <summary>
            /// Rows.Count includes rows that were deleted but not yet accepted. For example, with 3
            /// rows, calling Delete on one leaves Count at 3 until AcceptChanges removes it.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// Casts the base row to ProjectRow. The cast holds because NewRowFromBuilder makes
            /// every row of this table a ProjectRow, and an index outside 0..Count-1 throws from
            /// Rows.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ProjectRow this[int index] {
                get {
                    return ((ProjectRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// The row should come from NewProjectRow on this table and not yet be attached. Adding
            /// a row that already belongs to a table throws ArgumentException, and any cell not set
            /// before adding stays DBNull.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddProjectRow(ProjectRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Yields the rows typed as object, so foreach (ProjectRow r in table) performs the
            /// cast on each element.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            /// <summary>
            /// The base copy takes the columns but not the rows. InitVars then re-reads the column
            /// fields by name, so PROJ_UIDColumn and the others refer to the copy's columns.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                ProjectDataTable cln = ((ProjectDataTable)(base.Clone()));
                // Without this step the copy's column fields would not be re-read from the copy's
                // Columns, and the typed accessors would not use the copy's own columns.
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// The base Clone and Copy create new tables through this override, which is what makes
            /// the cast in Clone succeed.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new ProjectDataTable();
            }
            
            /// <summary>
            /// Looks up each column by name. A name missing from Columns yields null and leaves
            /// that field null.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnPROJ_UID = base.Columns["PROJ_UID"];
                this.columnPROJ_NAME = base.Columns["PROJ_NAME"];
                this.columnPROJ_TYPE = base.Columns["PROJ_TYPE"];
                this.columnProjectOwnerID = base.Columns["ProjectOwnerID"];
                this.columnPROJ_CHECKOUTBY_NAME = base.Columns["PROJ_CHECKOUTBY_NAME"];
                this.columnPROJ_OPT_MINUTES_PER_DAY = base.Columns["PROJ_OPT_MINUTES_PER_DAY"];
            }
            
            /// <summary>
            /// Creates the six columns with the types listed. No default value is given, so every
            /// cell of a new row starts as DBNull. MappingType.Element writes each column as a
            /// child element in XML.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                // The null argument means no expression, so the column stores values rather than
                // computing them.
                this.columnPROJ_UID = new global::System.Data.DataColumn("PROJ_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPROJ_UID);
                this.columnPROJ_NAME = new global::System.Data.DataColumn("PROJ_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPROJ_NAME);
                this.columnPROJ_TYPE = new global::System.Data.DataColumn("PROJ_TYPE", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPROJ_TYPE);
                this.columnProjectOwnerID = new global::System.Data.DataColumn("ProjectOwnerID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnProjectOwnerID);
                this.columnPROJ_CHECKOUTBY_NAME = new global::System.Data.DataColumn("PROJ_CHECKOUTBY_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPROJ_CHECKOUTBY_NAME);
                // Last column added, so the column order is PROJ_UID, PROJ_NAME, PROJ_TYPE,
                // ProjectOwnerID, PROJ_CHECKOUTBY_NAME, PROJ_OPT_MINUTES_PER_DAY.
                this.columnPROJ_OPT_MINUTES_PER_DAY = new global::System.Data.DataColumn("PROJ_OPT_MINUTES_PER_DAY", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPROJ_OPT_MINUTES_PER_DAY);
            }
            
            /// <summary>
            /// Returns a detached row shaped to this table; it joins the table only through
            /// AddProjectRow. The cast holds because NewRow goes through NewRowFromBuilder.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ProjectRow NewProjectRow() {
                return ((ProjectRow)(this.NewRow()));
            }
            
            /// <summary>
            /// The base NewRow and row loading call this, so every row of this table is a
            /// ProjectRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new ProjectRow(builder);
            }
            
            /// <summary>
            /// Reports ProjectRow as the row type to the DataTable base for its own use.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(ProjectRow);
            }
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class TaskDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// Cached column references for TaskRow's properties. TASK_UID holds a Guid.
            /// </summary>
            private global::System.Data.DataColumn columnTASK_UID;
            
            private global::System.Data.DataColumn columnTASK_NAME;
            
            /// <summary>
            /// Bool column; the TaskRow getter throws for DBNull instead of treating it as false.
            /// </summary>
            private global::System.Data.DataColumn columnTASK_IS_SUMMARY;
            
            private global::System.Data.DataColumn columnTASK_IS_MILESTONE;
            
            /// <summary>
            /// Double column, paired with TASK_ACT_WORK; both store the number as given, with no
            /// unit conversion.
            /// </summary>
            private global::System.Data.DataColumn columnTASK_WORK;
            
            private global::System.Data.DataColumn columnTASK_ACT_WORK;
            
            /// <summary>
            /// DateTime column, paired with TASK_FINISH_DATE. Nothing in this table relates the two
            /// dates to each other.
            /// </summary>
            private global::System.Data.DataColumn columnTASK_START_DATE;
            
            private global::System.Data.DataColumn columnTASK_FINISH_DATE;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public TaskDataTable() {
                // The name must be "Task" to match the lookup in ProjectDataSet.InitVars.
                this.TableName = "Task";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            /// <summary>
            /// Returns the cached column, which TaskRow uses as its indexer key.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TASK_UIDColumn {
                get {
                    return this.columnTASK_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TASK_NAMEColumn {
                get {
                    return this.columnTASK_NAME;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TASK_IS_SUMMARYColumn {
                get {
                    return this.columnTASK_IS_SUMMARY;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TASK_IS_MILESTONEColumn {
                get {
                    return this.columnTASK_IS_MILESTONE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TASK_WORKColumn {
                get {
                    return this.columnTASK_WORK;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TASK_ACT_WORKColumn {
                get {
                    return this.columnTASK_ACT_WORK;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TASK_START_DATEColumn {
                get {
                    return this.columnTASK_START_DATE;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TASK_FINISH_DATEColumn {
                get {
                    return this.columnTASK_FINISH_DATE;
                }
            }
            
            /// <summary>
            /// Counts deleted-but-unaccepted rows as well, the same as ProjectDataTable.Count.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// Casts to TaskRow, which holds because NewRowFromBuilder builds TaskRow; an index out
            /// of range throws from Rows.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public TaskRow this[int index] {
                get {
                    return ((TaskRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// Expects a detached row from NewTaskRow on this table; a row already in a table
            /// throws ArgumentException.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddTaskRow(TaskRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Enumerates Rows as objects; cast each element to TaskRow in foreach.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            /// <summary>
            /// Copies the columns without rows, then InitVars re-reads the eight column fields from
            /// the copy by name.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                TaskDataTable cln = ((TaskDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// Base Clone and Copy call this, so the copy is a TaskDataTable and the cast in Clone
            /// holds.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new TaskDataTable();
            }
            
            /// <summary>
            /// Name lookups return null for a missing column, which leaves that field null.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnTASK_UID = base.Columns["TASK_UID"];
                this.columnTASK_NAME = base.Columns["TASK_NAME"];
                this.columnTASK_IS_SUMMARY = base.Columns["TASK_IS_SUMMARY"];
                this.columnTASK_IS_MILESTONE = base.Columns["TASK_IS_MILESTONE"];
                this.columnTASK_WORK = base.Columns["TASK_WORK"];
                this.columnTASK_ACT_WORK = base.Columns["TASK_ACT_WORK"];
                this.columnTASK_START_DATE = base.Columns["TASK_START_DATE"];
                this.columnTASK_FINISH_DATE = base.Columns["TASK_FINISH_DATE"];
            }
            
            /// <summary>
            /// Creates the eight columns; new rows start with DBNull in every cell because no
            /// defaults are set.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                this.columnTASK_UID = new global::System.Data.DataColumn("TASK_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTASK_UID);
                this.columnTASK_NAME = new global::System.Data.DataColumn("TASK_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTASK_NAME);
                // Both flag columns are bool and allow DBNull, so a flag can be true, false or
                // unset.
                this.columnTASK_IS_SUMMARY = new global::System.Data.DataColumn("TASK_IS_SUMMARY", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTASK_IS_SUMMARY);
                this.columnTASK_IS_MILESTONE = new global::System.Data.DataColumn("TASK_IS_MILESTONE", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTASK_IS_MILESTONE);
                // Both work columns are double; values stored through TaskRow come back unchanged.
                this.columnTASK_WORK = new global::System.Data.DataColumn("TASK_WORK", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTASK_WORK);
                this.columnTASK_ACT_WORK = new global::System.Data.DataColumn("TASK_ACT_WORK", typeof(double), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTASK_ACT_WORK);
                // Both date columns are DateTime; an unset date is DBNull, not DateTime.MinValue.
                this.columnTASK_START_DATE = new global::System.Data.DataColumn("TASK_START_DATE", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTASK_START_DATE);
                this.columnTASK_FINISH_DATE = new global::System.Data.DataColumn("TASK_FINISH_DATE", typeof(global::System.DateTime), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTASK_FINISH_DATE);
            }
            
            /// <summary>
            /// Returns a detached TaskRow; call AddTaskRow to store it.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public TaskRow NewTaskRow() {
                return ((TaskRow)(this.NewRow()));
            }
            
            /// <summary>
            /// The base NewRow calls this, so every row of this table is a TaskRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new TaskRow(builder);
            }
            
            /// <summary>
            /// Reports TaskRow as the row type to the DataTable base.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(TaskRow);
            }
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class ProjectCustomFieldsDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// Guid column read by ProjectCustomFieldsRow.MD_PROP_UID.
            /// </summary>
            private global::System.Data.DataColumn columnMD_PROP_UID;
            
            /// <summary>
            /// Guid column too, not string; the row class provides IsCODE_VALUENull to test for
            /// DBNull.
            /// </summary>
            private global::System.Data.DataColumn columnCODE_VALUE;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ProjectCustomFieldsDataTable() {
                // The name must be "ProjectCustomFields" to match the lookup in
                // ProjectDataSet.InitVars.
                this.TableName = "ProjectCustomFields";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            /// <summary>
            /// Returns the cached column, which ProjectCustomFieldsRow uses as its indexer key.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn MD_PROP_UIDColumn {
                get {
                    return this.columnMD_PROP_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn CODE_VALUEColumn {
                get {
                    return this.columnCODE_VALUE;
                }
            }
            
            /// <summary>
            /// Includes deleted rows not yet accepted, like the other tables' Count.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// Casts to ProjectCustomFieldsRow, which holds because NewRowFromBuilder builds that
            /// type.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ProjectCustomFieldsRow this[int index] {
                get {
                    return ((ProjectCustomFieldsRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// Expects a detached row from NewProjectCustomFieldsRow; a row that already belongs to
            /// a table throws ArgumentException.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddProjectCustomFieldsRow(ProjectCustomFieldsRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Enumerates Rows as objects; cast each element to ProjectCustomFieldsRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            /// <summary>
            /// Copies the two columns without rows, then rebinds both column fields to the copy's
            /// columns by name.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                ProjectCustomFieldsDataTable cln = ((ProjectCustomFieldsDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// Base Clone and Copy call this to get a ProjectCustomFieldsDataTable.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new ProjectCustomFieldsDataTable();
            }
            
            /// <summary>
            /// A missing column name yields null and leaves the matching field null.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnMD_PROP_UID = base.Columns["MD_PROP_UID"];
                this.columnCODE_VALUE = base.Columns["CODE_VALUE"];
            }
            
            /// <summary>
            /// Adds the two Guid columns; both start as DBNull in a new row.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                this.columnMD_PROP_UID = new global::System.Data.DataColumn("MD_PROP_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMD_PROP_UID);
                this.columnCODE_VALUE = new global::System.Data.DataColumn("CODE_VALUE", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCODE_VALUE);
            }
            
            /// <summary>
            /// Returns a detached ProjectCustomFieldsRow that is not yet in Rows.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public ProjectCustomFieldsRow NewProjectCustomFieldsRow() {
                return ((ProjectCustomFieldsRow)(this.NewRow()));
            }
            
            /// <summary>
            /// Makes every row of this table a ProjectCustomFieldsRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new ProjectCustomFieldsRow(builder);
            }
            
            /// <summary>
            /// Reports ProjectCustomFieldsRow as the row type to the DataTable base.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(ProjectCustomFieldsRow);
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public class ProjectRow : global::System.Data.DataRow {
            
            /// <summary>
            /// Typed owner table, captured once in the constructor; each property reads its
            /// DataColumn from it.
            /// </summary>
            private ProjectDataTable tableProject;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal ProjectRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                // The cast holds because the builder comes from
                // ProjectDataTable.NewRowFromBuilder, so the row's table is a ProjectDataTable.
                this.tableProject = ((ProjectDataTable)(this.Table));
            }
            
            /// <summary>
            /// Getters unbox the cell as Guid. If the cell holds DBNull, the unbox throws
            /// InvalidCastException, which is rethrown below as StrongTypingException with the
            /// original as inner exception.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid PROJ_UID {
                get {
                    try {
                        return ((global::System.Guid)(this[this.tableProject.PROJ_UIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        // For example, reading PROJ_UID on a fresh row from NewProjectRow, before
                        // it is set, lands here, because every cell starts as DBNull.
                        throw new global::System.Data.StrongTypingException("The value for column \'PROJ_UID\' in table \'Project\' is DBNull.", e);
                    }
                }
                set {
                    // Writes through the DataRow indexer. On an attached Unchanged row this moves
                    // RowState to Modified, and writing to a deleted row throws
                    // DeletedRowInaccessibleException.
                    this[this.tableProject.PROJ_UIDColumn] = value;
                }
            }
            
            /// <summary>
            /// DBNull is not a string, so the cast throws InvalidCastException and is rethrown as
            /// StrongTypingException; an empty string is returned as is.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PROJ_NAME {
                get {
                    try {
                        return ((string)(this[this.tableProject.PROJ_NAMEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'PROJ_NAME\' in table \'Project\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProject.PROJ_NAMEColumn] = value;
                }
            }
            
            /// <summary>
            /// Unboxes as int; a cell still at DBNull throws StrongTypingException.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int PROJ_TYPE {
                get {
                    try {
                        return ((int)(this[this.tableProject.PROJ_TYPEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'PROJ_TYPE\' in table \'Project\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProject.PROJ_TYPEColumn] = value;
                }
            }
            
            /// <summary>
            /// Call IsProjectOwnerIDNull first when the owner may be unset, since reading a DBNull
            /// cell throws.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid ProjectOwnerID {
                get {
                    try {
                        return ((global::System.Guid)(this[this.tableProject.ProjectOwnerIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ProjectOwnerID\' in table \'Project\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProject.ProjectOwnerIDColumn] = value;
                }
            }
            
            /// <summary>
            /// Same pattern as PROJ_NAME: a DBNull cell throws, and any stored string is returned
            /// unchanged.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PROJ_CHECKOUTBY_NAME {
                get {
                    try {
                        return ((string)(this[this.tableProject.PROJ_CHECKOUTBY_NAMEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'PROJ_CHECKOUTBY_NAME\' in table \'Project\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProject.PROJ_CHECKOUTBY_NAMEColumn] = value;
                }
            }
            
            /// <summary>
            /// Unboxes as int. For example, after setting 480 the getter returns 480, and on a new
            /// row that was never set it throws StrongTypingException.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int PROJ_OPT_MINUTES_PER_DAY {
                get {
                    try {
                        return ((int)(this[this.tableProject.PROJ_OPT_MINUTES_PER_DAYColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'PROJ_OPT_MINUTES_PER_DAY\' in table \'Project\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProject.PROJ_OPT_MINUTES_PER_DAYColumn] = value;
                }
            }
            
            /// <summary>
            /// The only null test in this class. For other columns use IsNull with the matching
            /// column, for example IsNull(table.PROJ_NAMEColumn), and clear a cell by assigning
            /// DBNull.Value through the base indexer.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsProjectOwnerIDNull() {
                return this.IsNull(this.tableProject.ProjectOwnerIDColumn);
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public class TaskRow : global::System.Data.DataRow {
            
            /// <summary>
            /// Typed owner table, captured in the constructor; each property uses it to find its
            /// DataColumn.
            /// </summary>
            private TaskDataTable tableTask;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal TaskRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                // The cast holds because the builder comes from TaskDataTable.NewRowFromBuilder.
                this.tableTask = ((TaskDataTable)(this.Table));
            }
            
            /// <summary>
            /// Unboxes as Guid; DBNull causes InvalidCastException, which is rethrown as
            /// StrongTypingException naming TASK_UID.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid TASK_UID {
                get {
                    try {
                        return ((global::System.Guid)(this[this.tableTask.TASK_UIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TASK_UID\' in table \'Task\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableTask.TASK_UIDColumn] = value;
                }
            }
            
            /// <summary>
            /// A DBNull name throws StrongTypingException; test with IsNull on TASK_NAMEColumn
            /// first if it may be unset.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TASK_NAME {
                get {
                    try {
                        return ((string)(this[this.tableTask.TASK_NAMEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TASK_NAME\' in table \'Task\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableTask.TASK_NAMEColumn] = value;
                }
            }
            
            /// <summary>
            /// There is no DBNull-to-false fallback: an unset flag throws StrongTypingException.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool TASK_IS_SUMMARY {
                get {
                    try {
                        return ((bool)(this[this.tableTask.TASK_IS_SUMMARYColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TASK_IS_SUMMARY\' in table \'Task\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableTask.TASK_IS_SUMMARYColumn] = value;
                }
            }
            
            /// <summary>
            /// Same as TASK_IS_SUMMARY: only a stored true or false is returned.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool TASK_IS_MILESTONE {
                get {
                    try {
                        return ((bool)(this[this.tableTask.TASK_IS_MILESTONEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TASK_IS_MILESTONE\' in table \'Task\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableTask.TASK_IS_MILESTONEColumn] = value;
                }
            }
            
            /// <summary>
            /// Stored and returned as given. For example, setting 4800.0 reads back 4800.0, and a
            /// DBNull cell throws.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TASK_WORK {
                get {
                    try {
                        return ((double)(this[this.tableTask.TASK_WORKColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TASK_WORK\' in table \'Task\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableTask.TASK_WORKColumn] = value;
                }
            }
            
            /// <summary>
            /// Same pattern as TASK_WORK; the two values are independent cells and nothing here
            /// checks one against the other.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public double TASK_ACT_WORK {
                get {
                    try {
                        return ((double)(this[this.tableTask.TASK_ACT_WORKColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TASK_ACT_WORK\' in table \'Task\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableTask.TASK_ACT_WORKColumn] = value;
                }
            }
            
            /// <summary>
            /// TaskRow has no Is...Null helpers, so test with
            /// row.IsNull(set.Task.TASK_START_DATEColumn) before reading a date that may be unset.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime TASK_START_DATE {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableTask.TASK_START_DATEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TASK_START_DATE\' in table \'Task\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableTask.TASK_START_DATEColumn] = value;
                }
            }
            
            /// <summary>
            /// A DBNull finish date throws StrongTypingException rather than returning a default
            /// DateTime.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.DateTime TASK_FINISH_DATE {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.tableTask.TASK_FINISH_DATEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TASK_FINISH_DATE\' in table \'Task\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableTask.TASK_FINISH_DATEColumn] = value;
                }
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public class ProjectCustomFieldsRow : global::System.Data.DataRow {
            
            /// <summary>
            /// Typed owner table, captured in the constructor and used by both properties.
            /// </summary>
            private ProjectCustomFieldsDataTable tableProjectCustomFields;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal ProjectCustomFieldsRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                // The cast holds because the builder comes from
                // ProjectCustomFieldsDataTable.NewRowFromBuilder.
                this.tableProjectCustomFields = ((ProjectCustomFieldsDataTable)(this.Table));
            }
            
            /// <summary>
            /// Unboxes as Guid; a DBNull cell is rethrown as StrongTypingException naming
            /// MD_PROP_UID.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid MD_PROP_UID {
                get {
                    try {
                        return ((global::System.Guid)(this[this.tableProjectCustomFields.MD_PROP_UIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'MD_PROP_UID\' in table \'ProjectCustomFields\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProjectCustomFields.MD_PROP_UIDColumn] = value;
                }
            }
            
            /// <summary>
            /// Also a Guid; check IsCODE_VALUENull first, since reading a DBNull cell throws.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid CODE_VALUE {
                get {
                    try {
                        return ((global::System.Guid)(this[this.tableProjectCustomFields.CODE_VALUEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'CODE_VALUE\' in table \'ProjectCustomFields\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableProjectCustomFields.CODE_VALUEColumn] = value;
                }
            }
            
            /// <summary>
            /// Returns true while CODE_VALUE holds DBNull, for example on a new row before
            /// CODE_VALUE is set.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCODE_VALUENull() {
                return this.IsNull(this.tableProjectCustomFields.CODE_VALUEColumn);
            }
        }
    }
}

#pragma warning restore 1591
