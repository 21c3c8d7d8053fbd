/*
 * Holds lookup tables from the server in two tables. LookupTables has LT_UID and LT_NAME, and
 * LookupTableTrees has LT_UID, LT_STRUCT_UID and LT_VALUE_TEXT. InitClass declares no relation,
 * key or constraint between them, so a LookupTableTrees row is matched to a LookupTables row only
 * by comparing LT_UID values by hand. The constructor builds and registers both tables. InitVars
 * re-binds the typed fields by table and column name after Clone. Each table's NewRowFromBuilder
 * override makes every new row its matching typed row class.
 */
#pragma warning disable 1591

namespace ProjTool.LookupTableWebSvc {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    [global::System.Serializable()]
    [global::System.ComponentModel.DesignerCategoryAttribute("code")]
    [global::System.ComponentModel.ToolboxItem(true)]
    [global::System.Xml.Serialization.XmlRootAttribute("LookupTableDataSet")]
    [global::System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")]
    public partial class LookupTableDataSet : global::System.Data.DataSet {
        
        /// <summary>
        /// Set by InitClass and re-read by InitVars. Both table fields are null in a fresh clone
        /// until InitVars runs.
        /// </summary>
        private LookupTablesDataTable tableLookupTables;
        
        /// <summary>
        /// A separate table whose LT_UID column is its own DataColumn; it shares no column object
        /// with LookupTables.
        /// </summary>
        private LookupTableTreesDataTable tableLookupTableTrees;
        
        /// <summary>
        /// Setup runs between BeginInit and EndInit, so both tables exist by the time the
        /// constructor returns.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public LookupTableDataSet() {
            this.BeginInit();
            this.InitClass();
            this.EndInit();
        }
        
        /// <summary>
        /// Returns the cached field rather than looking in Tables. After Tables changes, it stays
        /// right only once InitVars has run.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public LookupTablesDataTable LookupTables {
            get {
                return this.tableLookupTables;
            }
        }
        
        /// <summary>
        /// Returns the cached field just as LookupTables does, so it depends on InitVars in the
        /// same way.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        [global::System.ComponentModel.DesignerSerializationVisibility(global::System.ComponentModel.DesignerSerializationVisibility.Content)]
        public LookupTableTreesDataTable LookupTableTrees {
            get {
                return this.tableLookupTableTrees;
            }
        }
        
        /// <summary>
        /// base.Clone copies the schema of both tables, without rows, into a new
        /// LookupTableDataSet. InitVars then points the two typed fields at the copied tables.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override global::System.Data.DataSet Clone() {
            LookupTableDataSet cln = ((LookupTableDataSet)(base.Clone()));
            cln.InitVars();
            return cln;
        }
        
        /// <summary>
        /// Each table is looked up by name and checked on its own. A set missing one table still
        /// binds the other, and the missing one reads as null.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        internal void InitVars() {
            this.tableLookupTables = ((LookupTablesDataTable)(base.Tables["LookupTables"]));
            if ((this.tableLookupTables != null)) {
                this.tableLookupTables.InitVars();
            }
            this.tableLookupTableTrees = ((LookupTableTreesDataTable)(base.Tables["LookupTableTrees"]));
            if ((this.tableLookupTableTrees != null)) {
                this.tableLookupTableTrees.InitVars();
            }
        }
        
        /// <summary>
        /// The tables are added in a fixed order, but InitVars finds them by name, so that order
        /// matters only for the index each table gets in Tables.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void InitClass() {
            this.DataSetName = "LookupTableDataSet";
            this.Prefix = "";
            // The namespace must match the XML read into the set, or its elements would not map
            // onto these tables. IncludeSchema makes a serialized set carry its schema.
            this.Namespace = "http://schemas.microsoft.com/office/project/server/webservices/LookupTableDataSet/";
            this.EnforceConstraints = true;
            this.SchemaSerializationMode = global::System.Data.SchemaSerializationMode.IncludeSchema;
            this.tableLookupTables = new LookupTablesDataTable();
            base.Tables.Add(this.tableLookupTables);
            this.tableLookupTableTrees = new LookupTableTreesDataTable();
            base.Tables.Add(this.tableLookupTableTrees);
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class LookupTablesDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// Column fields are set by InitClass, and again by InitVars after a clone. Every row
            /// property reads through them.
            /// </summary>
            private global::System.Data.DataColumn columnLT_UID;
            
            private global::System.Data.DataColumn columnLT_NAME;
            
            /// <summary>
            /// TableName is set before the columns are built, so the set's lookup by "LookupTables"
            /// finds this table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public LookupTablesDataTable() {
                this.TableName = "LookupTables";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            /// <summary>
            /// Pass this column to IsNull on a row before reading LT_UID wherever the value may be
            /// absent.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn LT_UIDColumn {
                get {
                    return this.columnLT_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn LT_NAMEColumn {
                get {
                    return this.columnLT_NAME;
                }
            }
            
            /// <summary>
            /// Rows.Count also counts rows marked Deleted until AcceptChanges. Reading a property
            /// on such a row throws, even though the index is valid.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// Casts the row found in Rows. An index outside 0 to Count - 1 throws from Rows.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public LookupTablesRow this[int index] {
                get {
                    return ((LookupTablesRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// The row must come from NewLookupTablesRow on this table and not be added yet. A row
            /// already in a table is rejected.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddLookupTablesRow(LookupTablesRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Lets foreach walk the rows as object. Each item must be cast to LookupTablesRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            /// <summary>
            /// base.Clone builds the copy through CreateInstance, so the cast holds. InitVars then
            /// binds the copy's column fields.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                LookupTablesDataTable cln = ((LookupTablesDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// Clone and Copy call this, so a copy keeps this typed class instead of a plain
            /// DataTable.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new LookupTablesDataTable();
            }
            
            /// <summary>
            /// Binds the columns by name. A missing column leaves its field null, and the matching
            /// row property then throws.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnLT_UID = base.Columns["LT_UID"];
                this.columnLT_NAME = base.Columns["LT_NAME"];
            }
            
            /// <summary>
            /// Both columns allow DBNull by default, and no key is declared. Two rows may therefore
            /// carry the same LT_UID.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                this.columnLT_UID = new global::System.Data.DataColumn("LT_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnLT_UID);
                this.columnLT_NAME = new global::System.Data.DataColumn("LT_NAME", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnLT_NAME);
            }
            
            /// <summary>
            /// NewRow calls NewRowFromBuilder below. The row stays detached until
            /// AddLookupTablesRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public LookupTablesRow NewLookupTablesRow() {
                return ((LookupTablesRow)(this.NewRow()));
            }
            
            /// <summary>
            /// Every row this table creates, including those made while reading XML or cloning,
            /// becomes a LookupTablesRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new LookupTablesRow(builder);
            }
            
            /// <summary>
            /// Tells DataTable which row class to use, matching what NewRowFromBuilder returns.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(LookupTablesRow);
            }
        }
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        public partial class LookupTableTreesDataTable : global::System.Data.DataTable, global::System.Collections.IEnumerable {
            
            /// <summary>
            /// This column is distinct from LookupTables' LT_UID; nothing here forces its values to
            /// appear there.
            /// </summary>
            private global::System.Data.DataColumn columnLT_UID;
            
            private global::System.Data.DataColumn columnLT_STRUCT_UID;
            
            private global::System.Data.DataColumn columnLT_VALUE_TEXT;
            
            /// <summary>
            /// TableName is set before the columns are built, so the set's lookup by
            /// "LookupTableTrees" finds this table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public LookupTableTreesDataTable() {
                this.TableName = "LookupTableTrees";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            /// <summary>
            /// To collect the LookupTableTrees rows for a LookupTables row, compare this column's
            /// value with that row's LT_UID, for example in a loop over this table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn LT_UIDColumn {
                get {
                    return this.columnLT_UID;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn LT_STRUCT_UIDColumn {
                get {
                    return this.columnLT_STRUCT_UID;
                }
            }
            
            /// <summary>
            /// Use this column with IsNull before reading LT_VALUE_TEXT wherever the value may be
            /// DBNull.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn LT_VALUE_TEXTColumn {
                get {
                    return this.columnLT_VALUE_TEXT;
                }
            }
            
            /// <summary>
            /// Like LookupTables.Count, this includes rows marked Deleted until AcceptChanges.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// Casts the row found in Rows. An index outside 0 to Count - 1 throws.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public LookupTableTreesRow this[int index] {
                get {
                    return ((LookupTableTreesRow)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// Accepts only a detached row built by NewLookupTableTreesRow on this table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddLookupTableTreesRow(LookupTableTreesRow row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Lets foreach walk the rows. Each item must be cast to LookupTableTreesRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public virtual global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
            
            /// <summary>
            /// The copy is built through CreateInstance, and InitVars then binds its three column
            /// fields.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                LookupTableTreesDataTable cln = ((LookupTableTreesDataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// Keeps copies made by Clone and Copy typed as LookupTableTreesDataTable.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new LookupTableTreesDataTable();
            }
            
            /// <summary>
            /// Binds all three columns by name. Any column that is absent leaves a null field, and
            /// the matching row property then throws.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnLT_UID = base.Columns["LT_UID"];
                this.columnLT_STRUCT_UID = base.Columns["LT_STRUCT_UID"];
                this.columnLT_VALUE_TEXT = base.Columns["LT_VALUE_TEXT"];
            }
            
            /// <summary>
            /// Two Guid columns and one string column are added, all allowing DBNull and none of
            /// them unique. Several rows may share LT_UID, and any row may share LT_STRUCT_UID.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                this.columnLT_UID = new global::System.Data.DataColumn("LT_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnLT_UID);
                this.columnLT_STRUCT_UID = new global::System.Data.DataColumn("LT_STRUCT_UID", typeof(global::System.Guid), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnLT_STRUCT_UID);
                this.columnLT_VALUE_TEXT = new global::System.Data.DataColumn("LT_VALUE_TEXT", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnLT_VALUE_TEXT);
            }
            
            /// <summary>
            /// Goes through NewRowFromBuilder, so the row is typed. It stays detached until
            /// AddLookupTableTreesRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public LookupTableTreesRow NewLookupTableTreesRow() {
                return ((LookupTableTreesRow)(this.NewRow()));
            }
            
            /// <summary>
            /// Makes every row of this table, including rows filled from XML, a
            /// LookupTableTreesRow.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new LookupTableTreesRow(builder);
            }
            
            /// <summary>
            /// Matches the class that NewRowFromBuilder returns.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(LookupTableTreesRow);
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public class LookupTablesRow : global::System.Data.DataRow {
            
            /// <summary>
            /// The owning table is cached when the row is built, so each property reaches its
            /// column object directly.
            /// </summary>
            private LookupTablesDataTable tableLookupTables;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal LookupTablesRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableLookupTables = ((LookupTablesDataTable)(this.Table));
            }
            
            /// <summary>
            /// A DBNull value makes the cast fail, and the getter turns that into
            /// StrongTypingException. Test IsNull(LT_UIDColumn) first when the value may be
            /// missing.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid LT_UID {
                get {
                    try {
                        return ((global::System.Guid)(this[this.tableLookupTables.LT_UIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'LT_UID\' in table \'LookupTables\' is DBNull.", e);
                    }
                }
                // Writes the Current version of the row. An attached unchanged row becomes
                // Modified until AcceptChanges.
                set {
                    this[this.tableLookupTables.LT_UIDColumn] = value;
                }
            }
            
            /// <summary>
            /// A DBNull name throws StrongTypingException rather than returning null.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string LT_NAME {
                get {
                    try {
                        return ((string)(this[this.tableLookupTables.LT_NAMEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'LT_NAME\' in table \'LookupTables\' is DBNull.", e);
                    }
                }
                // The setter takes a string, so clearing the value means assigning DBNull.Value
                // through the row indexer.
                set {
                    this[this.tableLookupTables.LT_NAMEColumn] = value;
                }
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public class LookupTableTreesRow : global::System.Data.DataRow {
            
            /// <summary>
            /// Cached so that the three properties below skip a lookup by name.
            /// </summary>
            private LookupTableTreesDataTable tableLookupTableTrees;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal LookupTableTreesRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableLookupTableTrees = ((LookupTableTreesDataTable)(this.Table));
            }
            
            /// <summary>
            /// Throws StrongTypingException when the row holds DBNull in LT_UID, so a row with no
            /// LT_UID must be tested with IsNull before it is matched against LookupTables.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid LT_UID {
                get {
                    try {
                        return ((global::System.Guid)(this[this.tableLookupTableTrees.LT_UIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'LT_UID\' in table \'LookupTableTrees\' is DBNull.", e);
                    }
                }
                // Changing LT_UID changes which LookupTables row this row matches by value;
                // nothing here checks that such a row exists.
                set {
                    this[this.tableLookupTableTrees.LT_UIDColumn] = value;
                }
            }
            
            /// <summary>
            /// Follows the same DBNull rule: a missing LT_STRUCT_UID throws StrongTypingException.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public System.Guid LT_STRUCT_UID {
                get {
                    try {
                        return ((global::System.Guid)(this[this.tableLookupTableTrees.LT_STRUCT_UIDColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'LT_STRUCT_UID\' in table \'LookupTableTrees\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableLookupTableTrees.LT_STRUCT_UIDColumn] = value;
                }
            }
            
            /// <summary>
            /// A DBNull text throws StrongTypingException instead of returning null or an empty
            /// string.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string LT_VALUE_TEXT {
                get {
                    try {
                        return ((string)(this[this.tableLookupTableTrees.LT_VALUE_TEXTColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'LT_VALUE_TEXT\' in table \'LookupTableTrees\' is DBNull.", e);
                    }
                }
                // Writes the Current version of the row and marks an attached unchanged row
                // Modified until AcceptChanges.
                set {
                    this[this.tableLookupTableTrees.LT_VALUE_TEXTColumn] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
