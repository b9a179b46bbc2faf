/*
 * Defines a strongly typed ADO.NET DataSet with a single table, ScoreInfo, of 23 integer columns
 * keyed by the non-null, unique ScoreInfoID. dsdScoreInfo holds the table and keeps a reference to
 * it in tableScoreInfo. ScoreInfoDataTable keeps each DataColumn in a field, and every
 * ScoreInfoRow property reads or writes its value through those cached columns. InitClass builds
 * the caches for a fresh instance. InitVars must rebuild them whenever the schema comes from
 * elsewhere (serialization, XML, cloning) or a table is removed; otherwise the typed accessors
 * would hold stale or null columns. Row changes in the table are raised again as typed
 * ScoreInfoRowChangeEvent events.
 */
using System;
using System.Data;
using System.Xml;
using System.Runtime.Serialization;

namespace LorlaLio.BF2.Server.Data
{
	
	
	/// <summary>
	/// DataSet subclass whose only typed table is ScoreInfo; callers reach it through the ScoreInfo
	/// property rather than by name lookup.
	/// </summary>
	[Serializable()]
	[System.ComponentModel.DesignerCategoryAttribute("code")]
	[System.ComponentModel.ToolboxItem(true)]
	[System.Diagnostics.DebuggerStepThrough()]
	public class dsdScoreInfo : DataSet
	{
		/// <summary>
		/// Cached reference to the table named ScoreInfo in Tables. It is null whenever no such
		/// table is present, which InitVars re-checks after any schema change.
		/// </summary>
		private ScoreInfoDataTable tableScoreInfo;

		/// <summary>
		/// Builds the schema first and only then subscribes to collection changes, so adding the
		/// table in InitClass does not trigger SchemaChanged.
		/// </summary>
		public dsdScoreInfo()
		{
			this.InitClass();
			// One handler serves both Tables and Relations, so a removal from either collection
			// re-reads the cached table and columns.
			System.ComponentModel.CollectionChangeEventHandler schemaChangedHandler1 = new System.ComponentModel.CollectionChangeEventHandler(this.SchemaChanged);
			this.Tables.CollectionChanged += schemaChangedHandler1;
			this.Relations.CollectionChanged += schemaChangedHandler1;
		}

		/// <summary>
		/// Deserialization path. The schema travels as an XML string under "XmlSchema" and the row
		/// data is read afterwards. With no schema string the default schema from InitClass is used
		/// instead.
		/// </summary>
		protected dsdScoreInfo(SerializationInfo info, StreamingContext context)
		{
			string strSchema = ((string)(info.GetValue("XmlSchema", typeof(string))));
			if ((strSchema != null))
			{
				DataSet ds = new DataSet();
				// The schema is loaded into a plain DataSet first, so its tables and properties
				// can be copied onto this typed instance.
				ds.ReadXmlSchema(new XmlTextReader(new System.IO.StringReader(strSchema)));
				// A typed shell table is added under the same name before the merge. The merge
				// then fills this ScoreInfoDataTable with columns instead of creating an untyped
				// DataTable.
				if ((ds.Tables["ScoreInfo"] != null))
					base.Tables.Add(new ScoreInfoDataTable(ds.Tables["ScoreInfo"]));
				// DataSet-level settings are copied one by one, because the merge below carries
				// tables and schema but not these properties.
				this.DataSetName = ds.DataSetName;
				this.Prefix = ds.Prefix;
				this.Namespace = ds.Namespace;
				this.Locale = ds.Locale;
				this.CaseSensitive = ds.CaseSensitive;
				this.EnforceConstraints = ds.EnforceConstraints;
				// MissingSchemaAction.Add creates in this DataSet any columns, tables and
				// constraints present only in ds. That is how the empty shell table gains its 23
				// columns and key.
				this.Merge(ds, false, System.Data.MissingSchemaAction.Add);
				// Runs after the merge because only then do the columns exist to be cached by
				// name.
				this.InitVars();
			}
			else
                this.InitClass();
			// Row data is restored only after the schema is in place on either branch, so values
			// land in existing columns.
			this.GetSerializationData(info, context);
			// Subscribed last, as in the public constructor, so the table and column additions
			// made above do not re-enter SchemaChanged.
			System.ComponentModel.CollectionChangeEventHandler schemaChangedHandler1 = new System.ComponentModel.CollectionChangeEventHandler(this.SchemaChanged);
			base.Tables.CollectionChanged += schemaChangedHandler1;
			base.Relations.CollectionChanged += schemaChangedHandler1;
		}

		/// <summary>
		/// Hidden from property browsers. Designer serialization writes the table's content rather
		/// than a new table reference.
		/// </summary>
		[System.ComponentModel.Browsable(false)]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)]
		public ScoreInfoDataTable ScoreInfo
		{
			get
			{
				return this.tableScoreInfo;
			}
		}

		/// <summary>
		/// base.Clone copies the schema into a new instance of this type. InitVars then points
		/// tableScoreInfo at the clone's own table instead of leaving it unset.
		/// </summary>
		public override DataSet Clone()
		{
			dsdScoreInfo cln = ((dsdScoreInfo)(base.Clone()));
			cln.InitVars();
			return cln;
		}

		/// <summary>
		/// Returning false keeps design-time serialization from emitting the Tables collection.
		/// </summary>
		protected override bool ShouldSerializeTables()
		{
			return false;
		}

		/// <summary>
		/// Same as ShouldSerializeTables, for the Relations collection.
		/// </summary>
		protected override bool ShouldSerializeRelations()
		{
			return false;
		}

		/// <summary>
		/// Replaces the whole content of this DataSet with what the XML reader supplies, both
		/// schema and rows, following the same shell-table-then-merge order as the deserialization
		/// constructor.
		/// </summary>
		protected override void ReadXmlSerializable(XmlReader reader)
		{
			// Reset drops the existing tables and data, so nothing from the prior state survives
			// into the merged result.
			this.Reset();
			DataSet ds = new DataSet();
			// Reading into a separate DataSet lets the XML infer or load its schema without
			// touching this instance until the typed table is in place.
			ds.ReadXml(reader);
			// If the XML has no ScoreInfo table, no typed table is added. After InitVars,
			// tableScoreInfo is then null and ScoreInfo returns null.
			if ((ds.Tables["ScoreInfo"] != null))
				base.Tables.Add(new ScoreInfoDataTable(ds.Tables["ScoreInfo"]));
			this.DataSetName = ds.DataSetName;
			this.Prefix = ds.Prefix;
			this.Namespace = ds.Namespace;
			this.Locale = ds.Locale;
			this.CaseSensitive = ds.CaseSensitive;
			this.EnforceConstraints = ds.EnforceConstraints;
			// The merge brings the XML's columns and rows into the typed shell table, and adds any
			// other tables as plain DataTables.
			this.Merge(ds, false, System.Data.MissingSchemaAction.Add);
			// Re-caches the table and its columns, which changed identity during Reset and the
			// merge.
			this.InitVars();
		}

		/// <summary>
		/// Produces an XmlSchema object from this DataSet's schema by writing it as XML to memory
		/// and parsing it back.
		/// </summary>
		protected override System.Xml.Schema.XmlSchema GetSchemaSerializable()
		{
			System.IO.MemoryStream stream = new System.IO.MemoryStream();
			// An XmlTextWriter given a null encoding writes UTF-8, which the reader below expects
			// by default.
			this.WriteXmlSchema(new XmlTextWriter(stream, null));
			// Rewinds the stream; without it the reader would start at the end of the written
			// schema and find nothing.
			stream.Position = 0;
			return System.Xml.Schema.XmlSchema.Read(new XmlTextReader(stream), null);
		}

        /// <summary>
        /// Re-binds cached references by name after the schema was built elsewhere. Only the
        /// ScoreInfo table is looked up, and its columns are cached only if it exists.
        /// </summary>
        internal void InitVars()
        {
            // The cast requires the table named ScoreInfo to be a ScoreInfoDataTable, which the
            // shell-table step in the constructor and ReadXmlSerializable ensures.
            this.tableScoreInfo = ((ScoreInfoDataTable)(base.Tables["ScoreInfo"]));
            if ((this.tableScoreInfo != null))
                this.tableScoreInfo.InitVars();
        }

		/// <summary>
		/// Builds the default schema for a freshly constructed instance: DataSet properties first,
		/// then the single typed table.
		/// </summary>
		private void InitClass()
		{
			this.DataSetName = "dsdScoreInfo";
			this.Prefix = "";
			this.Namespace = "http://tempuri.example/dsdScoreInfo.xsd";
			// A fixed culture keeps string comparison and formatting in this DataSet independent
			// of the machine's current culture.
			this.Locale = new System.Globalization.CultureInfo("en-US");
			this.CaseSensitive = false;
			// With EnforceConstraints on, the unique key on ScoreInfoID is checked whenever rows
			// are added or changed.
			this.EnforceConstraints = true;
			// The field is set before the table is added, so it is valid from the first moment the
			// table exists in Tables.
			this.tableScoreInfo = new ScoreInfoDataTable();
			base.Tables.Add(this.tableScoreInfo);
		}

		/// <summary>
		/// Returning false keeps design-time serialization from writing the ScoreInfo property
		/// separately from the DataSet content.
		/// </summary>
		private bool ShouldSerializeScoreInfo()
		{
			return false;
		}

		/// <summary>
		/// Keeps the cached table and column references in step with the collections. Only removals
		/// are handled, because an added table or relation does not make the existing cache wrong.
		/// </summary>
		private void SchemaChanged(object sender, System.ComponentModel.CollectionChangeEventArgs e)
		{
			// After a removal, InitVars sets tableScoreInfo to null if ScoreInfo itself was
			// removed, or leaves it on the still-present table.
			if ((e.Action == System.ComponentModel.CollectionChangeAction.Remove))
				this.InitVars();
		}

		/// <summary>
		/// Signature of the four typed row events, which receive the affected row already cast to
		/// ScoreInfoRow.
		/// </summary>
		public delegate void ScoreInfoRowChangeEventHandler(object sender, ScoreInfoRowChangeEvent e);

        /// <summary>
        /// The ScoreInfo table type. It keeps its columns in fields for fast access and creates
        /// ScoreInfoRow instances for every row, so casts from Rows always succeed.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        public class ScoreInfoDataTable : DataTable, System.Collections.IEnumerable
		{
			/// <summary>
			/// Column caches. InitClass sets them when the table is built here, and InitVars sets
			/// them by name when columns arrive by merge or cloning. A field stays null if its
			/// column is missing.
			/// </summary>
			private DataColumn columnScoreInfoID;
			private DataColumn columnDeath;
			private DataColumn columnKill;
			private DataColumn columnAssistKill;
			private DataColumn columnInDirectKill;
			private DataColumn columnTk;
			private DataColumn columnHeal;
			private DataColumn columnSoldierRevive;
			private DataColumn columnRepair;
			private DataColumn columnVehicleRevive;
			private DataColumn columnAmmo;
			private DataColumn columnFlagCapture;
			private DataColumn columnFlagReturn;
			private DataColumn columnControlPointCapture;
			private DataColumn columnObjective;
			private DataColumn columnDriverPassenger;
			private DataColumn columnTeamDamage;
            private DataColumn columnTeamVehicleDamage;
            private DataColumn columnHealScoreLimit;
            private DataColumn columnRepairScoreLimit;
            private DataColumn columnAmmoScoreLimit;
            private DataColumn columnTeamDamageLimit;
            private DataColumn columnTeamVehicleDamageLimit;

			/// <summary>
			/// Fresh table with the full schema, used by the DataSet's InitClass and by
			/// CreateInstance during cloning.
			/// </summary>
			internal ScoreInfoDataTable() : 
					base("ScoreInfo")
			{
				this.InitClass();
			}

			/// <summary>
			/// Creates an empty, column-less shell that copies only table-level settings from a
			/// schema table. Columns come later from the DataSet merge. The source table must
			/// belong to a DataSet, because its DataSet is dereferenced.
			/// </summary>
			internal ScoreInfoDataTable(DataTable table) : 
					base(table.TableName)
			{
				// Case sensitivity, locale and namespace are copied only where the source
				// overrides its DataSet's value. Otherwise the shell keeps inheriting the value
				// from whichever DataSet it joins.
				if ((table.CaseSensitive != table.DataSet.CaseSensitive))
					this.CaseSensitive = table.CaseSensitive;
				// Locales are compared by culture name, so two distinct CultureInfo objects for
				// the same culture count as equal and nothing is copied.
				if ((table.Locale.ToString() != table.DataSet.Locale.ToString()))
					this.Locale = table.Locale;
				if ((table.Namespace != table.DataSet.Namespace))
					this.Namespace = table.Namespace;
				// Prefix, minimum capacity and display expression are copied unconditionally,
				// since they are not inherited from the DataSet.
				this.Prefix = table.Prefix;
				this.MinimumCapacity = table.MinimumCapacity;
				this.DisplayExpression = table.DisplayExpression;
			}

			/// <summary>
			/// Number of rows in Rows, including rows marked Deleted but not yet accepted.
			/// </summary>
			[System.ComponentModel.Browsable(false)]
			public int Count
			{
				get
				{
					return this.Rows.Count;
				}
			}

            /// <summary>
            /// Internal column accessors let ScoreInfoRow index by DataColumn rather than by name.
            /// Each returns the field cached by InitClass or InitVars.
            /// </summary>
            internal DataColumn ScoreInfoIDColumn
            {
                get
                {
                    return this.columnScoreInfoID;
                }
            }

            internal DataColumn DeathColumn
            {
                get
                {
                    return this.columnDeath;
                }
            }

            internal DataColumn KillColumn
            {
                get
                {
                    return this.columnKill;
                }
            }

            internal DataColumn AssistKillColumn
            {
                get
                {
                    return this.columnAssistKill;
                }
            }

            internal DataColumn InDirectKillColumn
            {
                get
                {
                    return this.columnInDirectKill;
                }
            }

            internal DataColumn TkColumn
            {
                get
                {
                    return this.columnTk;
                }
            }

            internal DataColumn HealColumn
            {
                get
                {
                    return this.columnHeal;
                }
            }

            internal DataColumn SoldierReviveColumn
            {
                get
                {
                    return this.columnSoldierRevive;
                }
            }

            internal DataColumn RepairColumn
            {
                get
                {
                    return this.columnRepair;
                }
            }

            internal DataColumn VehicleReviveColumn
            {
                get
                {
                    return this.columnVehicleRevive;
                }
            }

            internal DataColumn AmmoColumn
            {
                get
                {
                    return this.columnAmmo;
                }
            }

            internal DataColumn FlagCaptureColumn
            {
                get
                {
                    return this.columnFlagCapture;
                }
            }

            internal DataColumn FlagReturnColumn
            {
                get
                {
                    return this.columnFlagReturn;
                }
            }

            internal DataColumn ControlPointCaptureColumn
            {
                get
                {
                    return this.columnControlPointCapture;
                }
            }

            internal DataColumn ObjectiveColumn
            {
                get
                {
                    return this.columnObjective;
                }
            }

            internal DataColumn DriverPassengerColumn
            {
                get
                {
                    return this.columnDriverPassenger;
                }
            }

            internal DataColumn TeamDamageColumn
            {
                get
                {
                    return this.columnTeamDamage;
                }
            }

            internal DataColumn TeamVehicleDamageColumn
            {
                get
                {
                    return this.columnTeamVehicleDamage;
                }
            }

            /// <summary>
            /// The five limit columns are ordinary nullable integers like the score columns.
            /// Nothing in this table relates them to the counts they are named after.
            /// </summary>
            internal DataColumn HealScoreLimitColumn
            {
                get
                {
                    return this.columnHealScoreLimit;
                }
            }

            internal DataColumn RepairScoreLimitColumn
            {
                get
                {
                    return this.columnRepairScoreLimit;
                }
            }

            internal DataColumn AmmoScoreLimitColumn
            {
                get
                {
                    return this.columnAmmoScoreLimit;
                }
            }

            internal DataColumn TeamDamageLimitColumn
            {
                get
                {
                    return this.columnTeamDamageLimit;
                }
            }

            internal DataColumn TeamVehicleDamageLimitColumn
            {
                get
                {
                    return this.columnTeamVehicleDamageLimit;
                }
            }

			/// <summary>
			/// Typed positional access. The index must lie in 0..Count-1; Rows throws outside that
			/// range.
			/// </summary>
			public ScoreInfoRow this[int index]
			{
				get
				{
					return ((ScoreInfoRow)(this.Rows[index]));
				}
			}

			/// <summary>
			/// Raised after a row has changed, once the base DataTable has raised its own
			/// RowChanged event.
			/// </summary>
			public event ScoreInfoRowChangeEventHandler ScoreInfoRowChanged;

			/// <summary>
			/// Raised before a change is applied. The event args carry the row whose values are
			/// about to change.
			/// </summary>
			public event ScoreInfoRowChangeEventHandler ScoreInfoRowChanging;

			public event ScoreInfoRowChangeEventHandler ScoreInfoRowDeleted;

			public event ScoreInfoRowChangeEventHandler ScoreInfoRowDeleting;

			/// <summary>
			/// Appends a row that must have come from this table's NewScoreInfoRow and not already
			/// be attached. A ScoreInfoID another row already holds throws ConstraintException.
			/// </summary>
			public void AddScoreInfoRow(ScoreInfoRow row)
			{
				this.Rows.Add(row);
			}

			/// <summary>
			/// Creates, fills and attaches a row in one call and returns it. A duplicate
			/// ScoreInfoID throws from Rows.Add, and the row is then not added.
			/// </summary>
			public ScoreInfoRow AddScoreInfoRow(int ScoreInfoID, int Death, int Kill, int AssistKill, int InDirectKill, int Tk, int Heal, int SoldierRevive, int Repair, int VehicleRevive, int Ammo, int FlagCapture, int FlagReturn, int ControlPointCapture, int Objective, int DriverPassenger, int TeamDamage, int TeamVehicleDamage, int HealScoreLimit, int RepairScoreLimit, int AmmoScoreLimit, int TeamDamageLimit, int TeamVehicleDamageLimit)
			{
				ScoreInfoRow rowScoreInfoRow = ((ScoreInfoRow)(this.NewRow()));
				// Values are assigned by position, so their order must match the column order in
				// InitClass. For example, the second argument goes into Death and the last into
				// TeamVehicleDamageLimit.
				rowScoreInfoRow.ItemArray = new object[] {
						ScoreInfoID,
						Death,
						Kill,
						AssistKill,
						InDirectKill,
						Tk,
						Heal,
						SoldierRevive,
						Repair,
						VehicleRevive,
						Ammo,
						FlagCapture,
						FlagReturn,
						ControlPointCapture,
						Objective,
						DriverPassenger,
						TeamDamage,
						TeamVehicleDamage,
						HealScoreLimit,
						RepairScoreLimit,
						AmmoScoreLimit,
						TeamDamageLimit,
						TeamVehicleDamageLimit};
				// Adding the row raises the RowChanging and RowChanged events, and with them the
				// typed ScoreInfoRowChanging and ScoreInfoRowChanged.
				this.Rows.Add(rowScoreInfoRow);
				return rowScoreInfoRow;
			}

			/// <summary>
			/// Looks up a row by the primary key set in InitClass. It returns null when no row
			/// holds that ID.
			/// </summary>
			public ScoreInfoRow FindByScoreInfoID(int ScoreInfoID)
			{
				// Find needs a primary key on the table. The UniqueConstraint built with
				// isPrimaryKey true is what makes ScoreInfoID that key.
				return ((ScoreInfoRow)(this.Rows.Find(new object[] {
							ScoreInfoID})));
			}

			/// <summary>
			/// Enumerates Rows directly, so the items are ScoreInfoRow objects and include rows in
			/// the Deleted state, whose values cannot be read.
			/// </summary>
			public System.Collections.IEnumerator GetEnumerator()
			{
				return this.Rows.GetEnumerator();
			}

			/// <summary>
			/// base.Clone makes the new table through CreateInstance and copies the schema.
			/// InitVars then re-reads the column fields from the clone's own Columns so they refer
			/// to the clone's columns.
			/// </summary>
			public override DataTable Clone()
			{
				ScoreInfoDataTable cln = ((ScoreInfoDataTable)(base.Clone()));
				cln.InitVars();
				return cln;
			}

			/// <summary>
			/// Lets DataTable cloning and copying produce a ScoreInfoDataTable, and with it
			/// ScoreInfoRow rows, instead of a plain DataTable.
			/// </summary>
			protected override DataTable CreateInstance()
			{
				return new ScoreInfoDataTable();
			}

			/// <summary>
			/// Refreshes every column field by name. A column missing from Columns leaves its field
			/// null, and the matching row property then fails when used.
			/// </summary>
			internal void InitVars()
			{
				columnScoreInfoID = base.Columns["ScoreInfoID"];
				columnDeath = base.Columns["Death"];
				columnKill = base.Columns["Kill"];
				columnAssistKill = base.Columns["AssistKill"];
				columnInDirectKill = base.Columns["InDirectKill"];
				columnTk = base.Columns["Tk"];
				columnHeal = base.Columns["Heal"];
				columnSoldierRevive = base.Columns["SoldierRevive"];
				columnRepair = base.Columns["Repair"];
				columnVehicleRevive = base.Columns["VehicleRevive"];
				columnAmmo = base.Columns["Ammo"];
				columnFlagCapture = base.Columns["FlagCapture"];
				columnFlagReturn = base.Columns["FlagReturn"];
				columnControlPointCapture = base.Columns["ControlPointCapture"];
				columnObjective = base.Columns["Objective"];
				columnDriverPassenger = base.Columns["DriverPassenger"];
                columnTeamDamage = base.Columns["TeamDamage"];
                columnTeamVehicleDamage = base.Columns["TeamVehicleDamage"];
                columnHealScoreLimit = base.Columns["HealScoreLimit"];
                columnRepairScoreLimit = base.Columns["RepairScoreLimit"];
                columnAmmoScoreLimit = base.Columns["AmmoScoreLimit"];
                columnTeamDamageLimit = base.Columns["TeamDamageLimit"];
                columnTeamVehicleDamageLimit = base.Columns["TeamVehicleDamageLimit"];
			}

			/// <summary>
			/// Builds the fixed schema: 23 int columns in the order that AddScoreInfoRow's
			/// ItemArray relies on, then the key on ScoreInfoID.
			/// </summary>
			private void InitClass()
			{
				// Every column is an element-mapped int with no default value, so a new row starts
				// with DBNull in each column until a value is set.
				this.columnScoreInfoID = new DataColumn("ScoreInfoID", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnScoreInfoID);
				this.columnDeath = new DataColumn("Death", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnDeath);
				this.columnKill = new DataColumn("Kill", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnKill);
				this.columnAssistKill = new DataColumn("AssistKill", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnAssistKill);
				this.columnInDirectKill = new DataColumn("InDirectKill", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnInDirectKill);
				this.columnTk = new DataColumn("Tk", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnTk);
				this.columnHeal = new DataColumn("Heal", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnHeal);
				this.columnSoldierRevive = new DataColumn("SoldierRevive", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnSoldierRevive);
				this.columnRepair = new DataColumn("Repair", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnRepair);
				this.columnVehicleRevive = new DataColumn("VehicleRevive", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnVehicleRevive);
				this.columnAmmo = new DataColumn("Ammo", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnAmmo);
				this.columnFlagCapture = new DataColumn("FlagCapture", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnFlagCapture);
				this.columnFlagReturn = new DataColumn("FlagReturn", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnFlagReturn);
				this.columnControlPointCapture = new DataColumn("ControlPointCapture", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnControlPointCapture);
				this.columnObjective = new DataColumn("Objective", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnObjective);
				this.columnDriverPassenger = new DataColumn("DriverPassenger", typeof(int), null, System.Data.MappingType.Element);
				base.Columns.Add(this.columnDriverPassenger);
                this.columnTeamDamage = new DataColumn("TeamDamage", typeof(int), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnTeamDamage);
                this.columnTeamVehicleDamage = new DataColumn("TeamVehicleDamage", typeof(int), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnTeamVehicleDamage);
                this.columnHealScoreLimit = new DataColumn("HealScoreLimit", typeof(int), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnHealScoreLimit);
                this.columnRepairScoreLimit = new DataColumn("RepairScoreLimit", typeof(int), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnRepairScoreLimit);
                this.columnAmmoScoreLimit = new DataColumn("AmmoScoreLimit", typeof(int), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnAmmoScoreLimit);
                this.columnTeamDamageLimit = new DataColumn("TeamDamageLimit", typeof(int), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnTeamDamageLimit);
                this.columnTeamVehicleDamageLimit = new DataColumn("TeamVehicleDamageLimit", typeof(int), null, System.Data.MappingType.Element);
                base.Columns.Add(this.columnTeamVehicleDamageLimit);
				// The true flag makes this unique constraint the table's primary key, which
				// FindByScoreInfoID and duplicate detection depend on.
				this.Constraints.Add(new UniqueConstraint("dsdScoreInfoKey1", new DataColumn[] {
								this.columnScoreInfoID}, true));
				// ScoreInfoID is the only column that rejects DBNull; every other column accepts
				// it, which is why those columns have Is/Set…Null helpers.
				this.columnScoreInfoID.AllowDBNull = false;
				this.columnScoreInfoID.Unique = true;
			}

			/// <summary>
			/// Returns a detached row holding this table's schema. It has no effect on the table
			/// until passed to AddScoreInfoRow.
			/// </summary>
			public ScoreInfoRow NewScoreInfoRow()
			{
				return ((ScoreInfoRow)(this.NewRow()));
			}

            /// <summary>
            /// Row factory used by NewRow. It is why every row of this table is a ScoreInfoRow.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new ScoreInfoRow(builder);
            }

			/// <summary>
			/// Reports the row type to DataTable, which uses it when it creates arrays of rows.
			/// </summary>
			protected override System.Type GetRowType()
			{
				return typeof(ScoreInfoRow);
			}

			/// <summary>
			/// Each of the four row-event overrides first calls the base method, so untyped
			/// RowChanged subscribers run before the typed ones. It then raises the typed event
			/// only if it has subscribers.
			/// </summary>
			protected override void OnRowChanged(DataRowChangeEventArgs e)
			{
				base.OnRowChanged(e);
				if ((this.ScoreInfoRowChanged != null))
					this.ScoreInfoRowChanged(this, new ScoreInfoRowChangeEvent(((ScoreInfoRow)(e.Row)), e.Action));
			}

			/// <summary>
			/// Typed counterpart of RowChanging. An exception thrown by a handler here propagates
			/// out of the change that triggered it.
			/// </summary>
			protected override void OnRowChanging(DataRowChangeEventArgs e)
			{
				base.OnRowChanging(e);
				if ((this.ScoreInfoRowChanging != null))
					this.ScoreInfoRowChanging(this, new ScoreInfoRowChangeEvent(((ScoreInfoRow)(e.Row)), e.Action));
			}

			/// <summary>
			/// Raised after a row has been marked deleted. The row's current values can no longer
			/// be read at that point.
			/// </summary>
			protected override void OnRowDeleted(DataRowChangeEventArgs e)
			{
				base.OnRowDeleted(e);
				if ((this.ScoreInfoRowDeleted != null))
					this.ScoreInfoRowDeleted(this, new ScoreInfoRowChangeEvent(((ScoreInfoRow)(e.Row)), e.Action));
			}

			/// <summary>
			/// Raised before deletion, while the row's values are still readable.
			/// </summary>
			protected override void OnRowDeleting(DataRowChangeEventArgs e)
			{
				base.OnRowDeleting(e);
				if ((this.ScoreInfoRowDeleting != null))
					this.ScoreInfoRowDeleting(this, new ScoreInfoRowChangeEvent(((ScoreInfoRow)(e.Row)), e.Action));
			}

			/// <summary>
			/// Removes the row from the collection entirely rather than marking it Deleted. The row
			/// ends up detached, with no pending deletion left in the table.
			/// </summary>
			public void RemoveScoreInfoRow(ScoreInfoRow row)
			{
				this.Rows.Remove(row);
			}
		}

        /// <summary>
        /// Typed row. Each property converts between int and the boxed column value, and the paired
        /// Is/Set…Null methods handle DBNull.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        public class ScoreInfoRow : DataRow
        {
			/// <summary>
			/// The owning table, kept so property accessors can reach its cached DataColumn fields
			/// without a name lookup.
			/// </summary>
			private ScoreInfoDataTable tableScoreInfo;

			internal ScoreInfoRow(DataRowBuilder rb) : 
					base(rb)
			{
				// The cast holds because rows are only created through this table's
				// NewRowFromBuilder.
				this.tableScoreInfo = ((ScoreInfoDataTable)(base.Table));
			}

			/// <summary>
			/// Reads and writes the key. Unlike the other getters it does not turn
			/// InvalidCastException into StrongTypingException. For example, reading it on a fresh
			/// NewScoreInfoRow row before an ID is set throws the raw cast error.
			/// </summary>
			public int ScoreInfoID
			{
				get
				{
					return ((int)(this[this.tableScoreInfo.ScoreInfoIDColumn]));
				}
				set
				{
					// On a row already in the table, a value another row already holds breaks the
					// unique key and throws.
					this[this.tableScoreInfo.ScoreInfoIDColumn] = value;
				}
			}

			/// <summary>
			/// Each score property follows the same pattern. The getter unboxes the column value,
			/// and the setter boxes the int and stores it, which raises the row change events when
			/// the row is attached.
			/// </summary>
			public int Death
			{
				get
				{
					try
					{
						// Unboxing DBNull to int throws InvalidCastException. Callers should check
						// IsDeathNull first when the value may be unset.
						return ((int)(this[this.tableScoreInfo.DeathColumn]));
					}
					catch (InvalidCastException e)
					{
						// The cast failure is rethrown as StrongTypingException, with the original
						// exception kept as the inner exception.
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.DeathColumn] = value;
				}
			}

			public int Kill
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.KillColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.KillColumn] = value;
				}
			}

			public int AssistKill
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.AssistKillColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.AssistKillColumn] = value;
				}
			}

			public int InDirectKill
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.InDirectKillColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.InDirectKillColumn] = value;
				}
			}

			public int Tk
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.TkColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.TkColumn] = value;
				}
			}

			public int Heal
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.HealColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.HealColumn] = value;
				}
			}

			public int SoldierRevive
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.SoldierReviveColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.SoldierReviveColumn] = value;
				}
			}

			public int Repair
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.RepairColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.RepairColumn] = value;
				}
			}

			public int VehicleRevive
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.VehicleReviveColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.VehicleReviveColumn] = value;
				}
			}

			public int Ammo
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.AmmoColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.AmmoColumn] = value;
				}
			}

			public int FlagCapture
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.FlagCaptureColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.FlagCaptureColumn] = value;
				}
			}

			public int FlagReturn
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.FlagReturnColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.FlagReturnColumn] = value;
				}
			}

			public int ControlPointCapture
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.ControlPointCaptureColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.ControlPointCaptureColumn] = value;
				}
			}

			public int Objective
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.ObjectiveColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.ObjectiveColumn] = value;
				}
			}

			public int DriverPassenger
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.DriverPassengerColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.DriverPassengerColumn] = value;
				}
			}

			public int TeamDamage
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.TeamDamageColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.TeamDamageColumn] = value;
				}
			}

			public int TeamVehicleDamage
			{
				get
				{
					try
					{
						return ((int)(this[this.tableScoreInfo.TeamVehicleDamageColumn]));
					}
					catch (InvalidCastException e)
					{
						throw new StrongTypingException("Cannot get value because it is DBNull.", e);
					}
				}
				set
				{
					this[this.tableScoreInfo.TeamVehicleDamageColumn] = value;
				}
			}

            /// <summary>
            /// The limit properties behave exactly like the score properties. Reading one that was
            /// never set throws StrongTypingException.
            /// </summary>
            public int HealScoreLimit
            {
                get
                {
                    try
                    {
                        return ((int)(this[this.tableScoreInfo.HealScoreLimitColumn]));
                    }
                    catch (InvalidCastException e)
                    {
                        throw new StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set
                {
                    this[this.tableScoreInfo.HealScoreLimitColumn] = value;
                }
            }

            public int RepairScoreLimit
            {
                get
                {
                    try
                    {
                        return ((int)(this[this.tableScoreInfo.RepairScoreLimitColumn]));
                    }
                    catch (InvalidCastException e)
                    {
                        throw new StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set
                {
                    this[this.tableScoreInfo.RepairScoreLimitColumn] = value;
                }
            }

            public int AmmoScoreLimit
            {
                get
                {
                    try
                    {
                        return ((int)(this[this.tableScoreInfo.AmmoScoreLimitColumn]));
                    }
                    catch (InvalidCastException e)
                    {
                        throw new StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set
                {
                    this[this.tableScoreInfo.AmmoScoreLimitColumn] = value;
                }
            }

            public int TeamDamageLimit
            {
                get
                {
                    try
                    {
                        return ((int)(this[this.tableScoreInfo.TeamDamageLimitColumn]));
                    }
                    catch (InvalidCastException e)
                    {
                        throw new StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set
                {
                    this[this.tableScoreInfo.TeamDamageLimitColumn] = value;
                }
            }

            /// <summary>
            /// Last typed property, backed by the last column added in InitClass and the last value
            /// in AddScoreInfoRow's ItemArray.
            /// </summary>
            public int TeamVehicleDamageLimit
            {
                get
                {
                    try
                    {
                        return ((int)(this[this.tableScoreInfo.TeamVehicleDamageLimitColumn]));
                    }
                    catch (InvalidCastException e)
                    {
                        throw new StrongTypingException("Cannot get value because it is DBNull.", e);
                    }
                }
                set
                {
                    this[this.tableScoreInfo.TeamVehicleDamageLimitColumn] = value;
                }
            }

			/// <summary>
			/// Each Is…Null method reports whether its column holds DBNull. A true result means the
			/// matching getter would throw.
			/// </summary>
			public bool IsDeathNull()
			{
				return this.IsNull(this.tableScoreInfo.DeathColumn);
			}

			/// <summary>
			/// Each Set…Null method stores DBNull in its column. This is allowed because only
			/// ScoreInfoID forbids null, and it raises the row change events like any other
			/// assignment.
			/// </summary>
			public void SetDeathNull()
			{
				this[this.tableScoreInfo.DeathColumn] = System.Convert.DBNull;
			}

			public bool IsKillNull()
			{
				return this.IsNull(this.tableScoreInfo.KillColumn);
			}

			public void SetKillNull()
			{
				this[this.tableScoreInfo.KillColumn] = System.Convert.DBNull;
			}

			public bool IsAssistKillNull()
			{
				return this.IsNull(this.tableScoreInfo.AssistKillColumn);
			}

			public void SetAssistKillNull()
			{
				this[this.tableScoreInfo.AssistKillColumn] = System.Convert.DBNull;
			}

			public bool IsInDirectKillNull()
			{
				return this.IsNull(this.tableScoreInfo.InDirectKillColumn);
			}

			public void SetInDirectKillNull()
			{
				this[this.tableScoreInfo.InDirectKillColumn] = System.Convert.DBNull;
			}

			public bool IsTkNull()
			{
				return this.IsNull(this.tableScoreInfo.TkColumn);
			}

			public void SetTkNull()
			{
				this[this.tableScoreInfo.TkColumn] = System.Convert.DBNull;
			}

			public bool IsHealNull()
			{
				return this.IsNull(this.tableScoreInfo.HealColumn);
			}

			public void SetHealNull()
			{
				this[this.tableScoreInfo.HealColumn] = System.Convert.DBNull;
			}

			public bool IsSoldierReviveNull()
			{
				return this.IsNull(this.tableScoreInfo.SoldierReviveColumn);
			}

			public void SetSoldierReviveNull()
			{
				this[this.tableScoreInfo.SoldierReviveColumn] = System.Convert.DBNull;
			}

			public bool IsRepairNull()
			{
				return this.IsNull(this.tableScoreInfo.RepairColumn);
			}

			public void SetRepairNull()
			{
				this[this.tableScoreInfo.RepairColumn] = System.Convert.DBNull;
			}

			public bool IsVehicleReviveNull()
			{
				return this.IsNull(this.tableScoreInfo.VehicleReviveColumn);
			}

			public void SetVehicleReviveNull()
			{
				this[this.tableScoreInfo.VehicleReviveColumn] = System.Convert.DBNull;
			}

			public bool IsAmmoNull()
			{
				return this.IsNull(this.tableScoreInfo.AmmoColumn);
			}

			public void SetAmmoNull()
			{
				this[this.tableScoreInfo.AmmoColumn] = System.Convert.DBNull;
			}

			public bool IsFlagCaptureNull()
			{
				return this.IsNull(this.tableScoreInfo.FlagCaptureColumn);
			}

			public void SetFlagCaptureNull()
			{
				this[this.tableScoreInfo.FlagCaptureColumn] = System.Convert.DBNull;
			}

			public bool IsFlagReturnNull()
			{
				return this.IsNull(this.tableScoreInfo.FlagReturnColumn);
			}

			public void SetFlagReturnNull()
			{
				this[this.tableScoreInfo.FlagReturnColumn] = System.Convert.DBNull;
			}

			public bool IsControlPointCaptureNull()
			{
				return this.IsNull(this.tableScoreInfo.ControlPointCaptureColumn);
			}

			public void SetControlPointCaptureNull()
			{
				this[this.tableScoreInfo.ControlPointCaptureColumn] = System.Convert.DBNull;
			}

			public bool IsObjectiveNull()
			{
				return this.IsNull(this.tableScoreInfo.ObjectiveColumn);
			}

			public void SetObjectiveNull()
			{
				this[this.tableScoreInfo.ObjectiveColumn] = System.Convert.DBNull;
			}

			public bool IsDriverPassengerNull()
			{
				return this.IsNull(this.tableScoreInfo.DriverPassengerColumn);
			}

			public void SetDriverPassengerNull()
			{
				this[this.tableScoreInfo.DriverPassengerColumn] = System.Convert.DBNull;
			}

			/// <summary>
			/// Checks TeamDamage for DBNull, for example on a row that was created with
			/// NewScoreInfoRow and never had TeamDamage set.
			/// </summary>
			public bool IsTeamDamageNull()
			{
                return this.IsNull(this.tableScoreInfo.TeamDamageColumn);
			}

			public void SetTeamDamageNull()
			{
				this[this.tableScoreInfo.TeamDamageColumn] = System.Convert.DBNull;
			}

            public bool IsTeamVehicleDamageNull()
            {
                return this.IsNull(this.tableScoreInfo.TeamVehicleDamageColumn);
            }

            public void SetTeamVehicleDamageNull()
            {
                this[this.tableScoreInfo.TeamVehicleDamageColumn] = System.Convert.DBNull;
            }

            /// <summary>
            /// The limit columns have the same null checks and setters as the score columns. A
            /// limit may stay DBNull on a row that has its ID and scores set.
            /// </summary>
            public bool IsHealScoreLimitNull()
            {
                return this.IsNull(this.tableScoreInfo.HealScoreLimitColumn);
            }

            public void SetHealScoreLimitNull()
            {
                this[this.tableScoreInfo.HealScoreLimitColumn] = System.Convert.DBNull;
            }

            public bool IsRepairScoreLimitNull()
            {
                return this.IsNull(this.tableScoreInfo.RepairScoreLimitColumn);
            }

            public void SetRepairScoreLimitNull()
            {
                this[this.tableScoreInfo.RepairScoreLimitColumn] = System.Convert.DBNull;
            }

            public bool IsAmmoScoreLimitNull()
            {
                return this.IsNull(this.tableScoreInfo.AmmoScoreLimitColumn);
            }

            public void SetAmmoScoreLimitNull()
            {
                this[this.tableScoreInfo.AmmoScoreLimitColumn] = System.Convert.DBNull;
            }

            public bool IsTeamDamageLimitNull()
            {
                return this.IsNull(this.tableScoreInfo.TeamDamageLimitColumn);
            }

            public void SetTeamDamageLimitNull()
            {
                this[this.tableScoreInfo.TeamDamageLimitColumn] = System.Convert.DBNull;
            }

            public bool IsTeamVehicleDamageLimitNull()
            {
                return this.IsNull(this.tableScoreInfo.TeamVehicleDamageLimitColumn);
            }

            /// <summary>
            /// Clears TeamVehicleDamageLimit to DBNull; a later read of TeamVehicleDamageLimit then
            /// throws StrongTypingException until a value is set again.
            /// </summary>
            public void SetTeamVehicleDamageLimitNull()
            {
                this[this.tableScoreInfo.TeamVehicleDamageLimitColumn] = System.Convert.DBNull;
            }
		}

        /// <summary>
        /// Event data for the four typed row events. It pairs the affected row with the
        /// DataRowAction reported by the base DataTable event.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        public class ScoreInfoRowChangeEvent : EventArgs
        {
			
			/// <summary>
			/// Already cast to ScoreInfoRow by the table's On… overrides, so handlers can use typed
			/// properties directly.
			/// </summary>
			private ScoreInfoRow eventRow;

			private DataRowAction eventAction;

			/// <summary>
			/// Stores both values unchanged. Nothing here checks that the row is non-null.
			/// </summary>
			public ScoreInfoRowChangeEvent(ScoreInfoRow row, DataRowAction action)
			{
				this.eventRow = row;
				this.eventAction = action;
			}

			public ScoreInfoRow Row
			{
				get
				{
					return this.eventRow;
				}
			}

			/// <summary>
			/// The action passed through from the base event args, for example Add when
			/// AddScoreInfoRow attaches a row, or Change when a property setter updates one.
			/// </summary>
			public DataRowAction Action
			{
				get
				{
					return this.eventAction;
				}
			}
		}
	}
}
