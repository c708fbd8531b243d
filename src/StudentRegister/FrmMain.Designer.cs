namespace StudentRegister {
    
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class FrmMain : System.Windows.Forms.Form
    {
        
        private bool _create;
        
        private bool _edit;
        
        private bool _load;
        
        private BusinessLogicLayer.BLL.Cursos.BLLCurso _objc;
        
        private BusinessLogicLayer.BLL.Estudantes.BLLEstudantes _objs;
        
        private System.Data.DataSet _dset;
        
        private System.Data.DataRow _drow;
        
        private bool _retvalue;
        
        private int _courseid;
        
        public FrmMain()
        {
            this.Load += new System.EventHandler(this.FrmMain_Load);
            _create = false;
            _edit = false;
            _load = true;
            _objc = null;
            _objs = null;
            _dset = null;
            _drow = null;
            _retvalue = false;
            _courseid = 0;
            this.InitializeComponent();
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if ((disposing && this.components != null))
                {
                    this.components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }
        
        private System.ComponentModel.IContainer components;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("GroupPersonalInformations")]
        private System.Windows.Forms.GroupBox _GroupPersonalInformations;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("LblStudentID")]
        private System.Windows.Forms.Label _LblStudentID;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("TxtStudentID")]
        private System.Windows.Forms.TextBox _TxtStudentID;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("LblMobile")]
        private System.Windows.Forms.Label _LblMobile;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("TxtAddress")]
        private System.Windows.Forms.TextBox _TxtAddress;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("LblAddress")]
        private System.Windows.Forms.Label _LblAddress;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("TxtName")]
        private System.Windows.Forms.TextBox _TxtName;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("LblName")]
        private System.Windows.Forms.Label _LblName;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("TxtAge")]
        private System.Windows.Forms.TextBox _TxtAge;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("LblAge")]
        private System.Windows.Forms.Label _LblAge;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("TxtMobile")]
        private System.Windows.Forms.TextBox _TxtMobile;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("GroupCourseDetails")]
        private System.Windows.Forms.GroupBox _GroupCourseDetails;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("LblPaid")]
        private System.Windows.Forms.Label _LblPaid;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("TxtFees")]
        private System.Windows.Forms.TextBox _TxtFees;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("LblFees")]
        private System.Windows.Forms.Label _LblFees;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("LblCourseName")]
        private System.Windows.Forms.Label _LblCourseName;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("ChkPaid")]
        private System.Windows.Forms.CheckBox _ChkPaid;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("CboCourse")]
        private System.Windows.Forms.ComboBox _CboCourse;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("BtnCreate")]
        private System.Windows.Forms.Button _BtnCreate;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("BtnEdit")]
        private System.Windows.Forms.Button _BtnEdit;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("BtnSave")]
        private System.Windows.Forms.Button _BtnSave;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("BtnDelete")]
        private System.Windows.Forms.Button _BtnDelete;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("BtnClose")]
        private System.Windows.Forms.Button _BtnClose;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("BtnSearch")]
        private System.Windows.Forms.Button _BtnSearch;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("LblSearch")]
        private System.Windows.Forms.Label _LblSearch;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("TxtSearch")]
        private System.Windows.Forms.TextBox _TxtSearch;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("BtnReset")]
        private System.Windows.Forms.Button _BtnReset;
        
        [global::System.Runtime.CompilerServices.AccessedThroughProperty("BtnViewAll")]
        private System.Windows.Forms.Button _BtnViewAll;
        
        internal virtual System.Windows.Forms.GroupBox GroupPersonalInformations
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._GroupPersonalInformations;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._GroupPersonalInformations = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label LblStudentID
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._LblStudentID;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._LblStudentID = value;
            }
        }
        
        internal virtual System.Windows.Forms.TextBox TxtStudentID
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._TxtStudentID;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._TxtStudentID != null))
                {
                    this._TxtStudentID.Enter -= new System.EventHandler(this.TxtStudentID_Enter);
                }
                this._TxtStudentID = value;
                if ((this._TxtStudentID != null))
                {
                    this._TxtStudentID.Enter += new System.EventHandler(this.TxtStudentID_Enter);
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label LblMobile
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._LblMobile;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._LblMobile = value;
            }
        }
        
        internal virtual System.Windows.Forms.TextBox TxtAddress
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._TxtAddress;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._TxtAddress != null))
                {
                    this._TxtAddress.Enter -= new System.EventHandler(this.TxtAddress_Enter);
                }
                this._TxtAddress = value;
                if ((this._TxtAddress != null))
                {
                    this._TxtAddress.Enter += new System.EventHandler(this.TxtAddress_Enter);
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label LblAddress
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._LblAddress;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._LblAddress = value;
            }
        }
        
        internal virtual System.Windows.Forms.TextBox TxtName
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._TxtName;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._TxtName != null))
                {
                    this._TxtName.Enter -= new System.EventHandler(this.TxtName_Enter);
                }
                this._TxtName = value;
                if ((this._TxtName != null))
                {
                    this._TxtName.Enter += new System.EventHandler(this.TxtName_Enter);
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label LblName
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._LblName;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._LblName = value;
            }
        }
        
        internal virtual System.Windows.Forms.TextBox TxtAge
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._TxtAge;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._TxtAge != null))
                {
                    this._TxtAge.Enter -= new System.EventHandler(this.TxtAge_Enter);
                }
                this._TxtAge = value;
                if ((this._TxtAge != null))
                {
                    this._TxtAge.Enter += new System.EventHandler(this.TxtAge_Enter);
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label LblAge
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._LblAge;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._LblAge = value;
            }
        }
        
        internal virtual System.Windows.Forms.TextBox TxtMobile
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._TxtMobile;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._TxtMobile != null))
                {
                    this._TxtMobile.Enter -= new System.EventHandler(this.TxtMobile_Enter);
                    this._TxtMobile.Leave -= new System.EventHandler(this.TxtMobile_Leave);
                }
                this._TxtMobile = value;
                if ((this._TxtMobile != null))
                {
                    this._TxtMobile.Enter += new System.EventHandler(this.TxtMobile_Enter);
                    this._TxtMobile.Leave += new System.EventHandler(this.TxtMobile_Leave);
                }
            }
        }
        
        internal virtual System.Windows.Forms.GroupBox GroupCourseDetails
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._GroupCourseDetails;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._GroupCourseDetails = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label LblPaid
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._LblPaid;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._LblPaid = value;
            }
        }
        
        internal virtual System.Windows.Forms.TextBox TxtFees
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._TxtFees;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._TxtFees != null))
                {
                    this._TxtFees.Enter -= new System.EventHandler(this.TxtFees_Enter);
                }
                this._TxtFees = value;
                if ((this._TxtFees != null))
                {
                    this._TxtFees.Enter += new System.EventHandler(this.TxtFees_Enter);
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label LblFees
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._LblFees;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._LblFees = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label LblCourseName
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._LblCourseName;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._LblCourseName = value;
            }
        }
        
        internal virtual System.Windows.Forms.CheckBox ChkPaid
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._ChkPaid;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._ChkPaid = value;
            }
        }
        
        internal virtual System.Windows.Forms.ComboBox CboCourse
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._CboCourse;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._CboCourse != null))
                {
                    this._CboCourse.SelectedIndexChanged -= new System.EventHandler(this.CboCourse_SelectedIndexChanged);
                }
                this._CboCourse = value;
                if ((this._CboCourse != null))
                {
                    this._CboCourse.SelectedIndexChanged += new System.EventHandler(this.CboCourse_SelectedIndexChanged);
                }
            }
        }
        
        internal virtual System.Windows.Forms.Button BtnCreate
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._BtnCreate;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._BtnCreate != null))
                {
                    this._BtnCreate.Click -= new System.EventHandler(this.BtnCreate_Click);
                }
                this._BtnCreate = value;
                if ((this._BtnCreate != null))
                {
                    this._BtnCreate.Click += new System.EventHandler(this.BtnCreate_Click);
                }
            }
        }
        
        internal virtual System.Windows.Forms.Button BtnEdit
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._BtnEdit;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._BtnEdit != null))
                {
                    this._BtnEdit.Click -= new System.EventHandler(this.BtnEdit_Click);
                }
                this._BtnEdit = value;
                if ((this._BtnEdit != null))
                {
                    this._BtnEdit.Click += new System.EventHandler(this.BtnEdit_Click);
                }
            }
        }
        
        internal virtual System.Windows.Forms.Button BtnSave
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._BtnSave;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._BtnSave != null))
                {
                    this._BtnSave.Click -= new System.EventHandler(this.BtnSave_Click);
                }
                this._BtnSave = value;
                if ((this._BtnSave != null))
                {
                    this._BtnSave.Click += new System.EventHandler(this.BtnSave_Click);
                }
            }
        }
        
        internal virtual System.Windows.Forms.Button BtnDelete
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._BtnDelete;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._BtnDelete != null))
                {
                    this._BtnDelete.Click -= new System.EventHandler(this.BtnDelete_Click);
                }
                this._BtnDelete = value;
                if ((this._BtnDelete != null))
                {
                    this._BtnDelete.Click += new System.EventHandler(this.BtnDelete_Click);
                }
            }
        }
        
        internal virtual System.Windows.Forms.Button BtnClose
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._BtnClose;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._BtnClose != null))
                {
                    this._BtnClose.Click -= new System.EventHandler(this.BtnClose_Click);
                }
                this._BtnClose = value;
                if ((this._BtnClose != null))
                {
                    this._BtnClose.Click += new System.EventHandler(this.BtnClose_Click);
                }
            }
        }
        
        internal virtual System.Windows.Forms.Button BtnSearch
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._BtnSearch;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._BtnSearch != null))
                {
                    this._BtnSearch.Click -= new System.EventHandler(this.BtnSearch_Click);
                }
                this._BtnSearch = value;
                if ((this._BtnSearch != null))
                {
                    this._BtnSearch.Click += new System.EventHandler(this.BtnSearch_Click);
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label LblSearch
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._LblSearch;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._LblSearch = value;
            }
        }
        
        internal virtual System.Windows.Forms.TextBox TxtSearch
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._TxtSearch;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._TxtSearch = value;
            }
        }
        
        internal virtual System.Windows.Forms.Button BtnReset
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._BtnReset;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._BtnReset != null))
                {
                    this._BtnReset.Click -= new System.EventHandler(this.BtnReset_Click);
                }
                this._BtnReset = value;
                if ((this._BtnReset != null))
                {
                    this._BtnReset.Click += new System.EventHandler(this.BtnReset_Click);
                }
            }
        }
        
        internal virtual System.Windows.Forms.Button BtnViewAll
        {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get
            {
                return this._BtnViewAll;
            }
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if ((this._BtnViewAll != null))
                {
                    this._BtnViewAll.Click -= new System.EventHandler(this.BtnViewAll_Click);
                }
                this._BtnViewAll = value;
                if ((this._BtnViewAll != null))
                {
                    this._BtnViewAll.Click += new System.EventHandler(this.BtnViewAll_Click);
                }
            }
        }
        
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FrmMain));
            this.GroupPersonalInformations = new System.Windows.Forms.GroupBox();
            this.TxtAge = new System.Windows.Forms.TextBox();
            this.LblAge = new System.Windows.Forms.Label();
            this.TxtMobile = new System.Windows.Forms.TextBox();
            this.LblMobile = new System.Windows.Forms.Label();
            this.TxtAddress = new System.Windows.Forms.TextBox();
            this.LblAddress = new System.Windows.Forms.Label();
            this.TxtName = new System.Windows.Forms.TextBox();
            this.LblName = new System.Windows.Forms.Label();
            this.LblStudentID = new System.Windows.Forms.Label();
            this.TxtStudentID = new System.Windows.Forms.TextBox();
            this.GroupCourseDetails = new System.Windows.Forms.GroupBox();
            this.ChkPaid = new System.Windows.Forms.CheckBox();
            this.CboCourse = new System.Windows.Forms.ComboBox();
            this.LblPaid = new System.Windows.Forms.Label();
            this.TxtFees = new System.Windows.Forms.TextBox();
            this.LblFees = new System.Windows.Forms.Label();
            this.LblCourseName = new System.Windows.Forms.Label();
            this.BtnCreate = new System.Windows.Forms.Button();
            this.BtnEdit = new System.Windows.Forms.Button();
            this.BtnSave = new System.Windows.Forms.Button();
            this.BtnDelete = new System.Windows.Forms.Button();
            this.BtnClose = new System.Windows.Forms.Button();
            this.BtnSearch = new System.Windows.Forms.Button();
            this.LblSearch = new System.Windows.Forms.Label();
            this.TxtSearch = new System.Windows.Forms.TextBox();
            this.BtnReset = new System.Windows.Forms.Button();
            this.BtnViewAll = new System.Windows.Forms.Button();
            this.GroupPersonalInformations.SuspendLayout();
            this.GroupCourseDetails.SuspendLayout();
            this.SuspendLayout();
            // 
            // GroupPersonalInformations
            // 
            this.GroupPersonalInformations.Controls.Add(this.TxtAge);
            this.GroupPersonalInformations.Controls.Add(this.LblAge);
            this.GroupPersonalInformations.Controls.Add(this.TxtMobile);
            this.GroupPersonalInformations.Controls.Add(this.LblMobile);
            this.GroupPersonalInformations.Controls.Add(this.TxtAddress);
            this.GroupPersonalInformations.Controls.Add(this.LblAddress);
            this.GroupPersonalInformations.Controls.Add(this.TxtName);
            this.GroupPersonalInformations.Controls.Add(this.LblName);
            this.GroupPersonalInformations.Location = new System.Drawing.Point(8, 32);
            this.GroupPersonalInformations.Name = "GroupPersonalInformations";
            this.GroupPersonalInformations.Size = new System.Drawing.Size(408, 104);
            this.GroupPersonalInformations.TabIndex = 2;
            this.GroupPersonalInformations.TabStop = false;
            this.GroupPersonalInformations.Text = "Informação Pessoal";
            // 
            // TxtAge
            // 
            this.TxtAge.BackColor = System.Drawing.Color.White;
            this.TxtAge.Location = new System.Drawing.Point(280, 72);
            this.TxtAge.MaxLength = 3;
            this.TxtAge.Name = "TxtAge";
            this.TxtAge.Size = new System.Drawing.Size(32, 21);
            this.TxtAge.TabIndex = 7;
            // 
            // LblAge
            // 
            this.LblAge.AutoSize = true;
            this.LblAge.Location = new System.Drawing.Point(224, 72);
            this.LblAge.Name = "LblAge";
            this.LblAge.Size = new System.Drawing.Size(38, 15);
            this.LblAge.TabIndex = 6;
            this.LblAge.Text = "Idade";
            // 
            // TxtMobile
            // 
            this.TxtMobile.BackColor = System.Drawing.Color.White;
            this.TxtMobile.Location = new System.Drawing.Point(96, 72);
            this.TxtMobile.MaxLength = 10;
            this.TxtMobile.Name = "TxtMobile";
            this.TxtMobile.Size = new System.Drawing.Size(120, 21);
            this.TxtMobile.TabIndex = 5;
            // 
            // LblMobile
            // 
            this.LblMobile.AutoSize = true;
            this.LblMobile.Location = new System.Drawing.Point(16, 72);
            this.LblMobile.Name = "LblMobile";
            this.LblMobile.Size = new System.Drawing.Size(55, 15);
            this.LblMobile.TabIndex = 4;
            this.LblMobile.Text = "&Telefone";
            // 
            // TxtAddress
            // 
            this.TxtAddress.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(249)))), ((int)(((byte)(210)))));
            this.TxtAddress.Location = new System.Drawing.Point(96, 48);
            this.TxtAddress.MaxLength = 100;
            this.TxtAddress.Name = "TxtAddress";
            this.TxtAddress.Size = new System.Drawing.Size(296, 21);
            this.TxtAddress.TabIndex = 3;
            // 
            // LblAddress
            // 
            this.LblAddress.AutoSize = true;
            this.LblAddress.Location = new System.Drawing.Point(16, 48);
            this.LblAddress.Name = "LblAddress";
            this.LblAddress.Size = new System.Drawing.Size(60, 15);
            this.LblAddress.TabIndex = 2;
            this.LblAddress.Text = "&Endereço";
            // 
            // TxtName
            // 
            this.TxtName.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(249)))), ((int)(((byte)(210)))));
            this.TxtName.Location = new System.Drawing.Point(96, 24);
            this.TxtName.MaxLength = 100;
            this.TxtName.Name = "TxtName";
            this.TxtName.Size = new System.Drawing.Size(296, 21);
            this.TxtName.TabIndex = 1;
            // 
            // LblName
            // 
            this.LblName.AutoSize = true;
            this.LblName.Location = new System.Drawing.Point(16, 24);
            this.LblName.Name = "LblName";
            this.LblName.Size = new System.Drawing.Size(41, 15);
            this.LblName.TabIndex = 0;
            this.LblName.Text = "&Nome";
            // 
            // LblStudentID
            // 
            this.LblStudentID.AutoSize = true;
            this.LblStudentID.Location = new System.Drawing.Point(8, 8);
            this.LblStudentID.Name = "LblStudentID";
            this.LblStudentID.Size = new System.Drawing.Size(74, 15);
            this.LblStudentID.TabIndex = 0;
            this.LblStudentID.Text = "EstudanteID";
            // 
            // TxtStudentID
            // 
            this.TxtStudentID.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(249)))), ((int)(((byte)(210)))));
            this.TxtStudentID.Location = new System.Drawing.Point(104, 8);
            this.TxtStudentID.MaxLength = 5;
            this.TxtStudentID.Name = "TxtStudentID";
            this.TxtStudentID.ReadOnly = true;
            this.TxtStudentID.Size = new System.Drawing.Size(96, 21);
            this.TxtStudentID.TabIndex = 1;
            // 
            // GroupCourseDetails
            // 
            this.GroupCourseDetails.Controls.Add(this.ChkPaid);
            this.GroupCourseDetails.Controls.Add(this.CboCourse);
            this.GroupCourseDetails.Controls.Add(this.LblPaid);
            this.GroupCourseDetails.Controls.Add(this.TxtFees);
            this.GroupCourseDetails.Controls.Add(this.LblFees);
            this.GroupCourseDetails.Controls.Add(this.LblCourseName);
            this.GroupCourseDetails.Location = new System.Drawing.Point(8, 136);
            this.GroupCourseDetails.Name = "GroupCourseDetails";
            this.GroupCourseDetails.Size = new System.Drawing.Size(408, 96);
            this.GroupCourseDetails.TabIndex = 3;
            this.GroupCourseDetails.TabStop = false;
            this.GroupCourseDetails.Text = "Detalhe de Cursos";
            // 
            // ChkPaid
            // 
            this.ChkPaid.AutoSize = true;
            this.ChkPaid.BackColor = System.Drawing.SystemColors.Control;
            this.ChkPaid.Location = new System.Drawing.Point(112, 74);
            this.ChkPaid.Name = "ChkPaid";
            this.ChkPaid.Size = new System.Drawing.Size(15, 14);
            this.ChkPaid.TabIndex = 5;
            this.ChkPaid.UseVisualStyleBackColor = false;
            // 
            // CboCourse
            // 
            this.CboCourse.BackColor = System.Drawing.Color.White;
            this.CboCourse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CboCourse.FormattingEnabled = true;
            this.CboCourse.Location = new System.Drawing.Point(112, 24);
            this.CboCourse.Name = "CboCourse";
            this.CboCourse.Size = new System.Drawing.Size(280, 23);
            this.CboCourse.TabIndex = 1;
            // 
            // LblPaid
            // 
            this.LblPaid.AutoSize = true;
            this.LblPaid.Location = new System.Drawing.Point(16, 74);
            this.LblPaid.Name = "LblPaid";
            this.LblPaid.Size = new System.Drawing.Size(68, 15);
            this.LblPaid.TabIndex = 4;
            this.LblPaid.Text = "&Paid In Full";
            // 
            // TxtFees
            // 
            this.TxtFees.BackColor = System.Drawing.Color.White;
            this.TxtFees.Location = new System.Drawing.Point(112, 48);
            this.TxtFees.MaxLength = 10;
            this.TxtFees.Name = "TxtFees";
            this.TxtFees.ReadOnly = true;
            this.TxtFees.Size = new System.Drawing.Size(120, 21);
            this.TxtFees.TabIndex = 3;
            // 
            // LblFees
            // 
            this.LblFees.AutoSize = true;
            this.LblFees.Location = new System.Drawing.Point(16, 48);
            this.LblFees.Name = "LblFees";
            this.LblFees.Size = new System.Drawing.Size(39, 15);
            this.LblFees.TabIndex = 2;
            this.LblFees.Text = "&Preço";
            // 
            // LblCourseName
            // 
            this.LblCourseName.AutoSize = true;
            this.LblCourseName.Location = new System.Drawing.Point(16, 24);
            this.LblCourseName.Name = "LblCourseName";
            this.LblCourseName.Size = new System.Drawing.Size(39, 15);
            this.LblCourseName.TabIndex = 0;
            this.LblCourseName.Text = "Curso";
            // 
            // BtnCreate
            // 
            this.BtnCreate.Location = new System.Drawing.Point(8, 240);
            this.BtnCreate.Name = "BtnCreate";
            this.BtnCreate.Size = new System.Drawing.Size(72, 32);
            this.BtnCreate.TabIndex = 4;
            this.BtnCreate.Text = "&Criar";
            this.BtnCreate.UseVisualStyleBackColor = true;
            // 
            // BtnEdit
            // 
            this.BtnEdit.Location = new System.Drawing.Point(80, 240);
            this.BtnEdit.Name = "BtnEdit";
            this.BtnEdit.Size = new System.Drawing.Size(72, 32);
            this.BtnEdit.TabIndex = 5;
            this.BtnEdit.Text = "&Editar";
            this.BtnEdit.UseVisualStyleBackColor = true;
            // 
            // BtnSave
            // 
            this.BtnSave.Location = new System.Drawing.Point(152, 240);
            this.BtnSave.Name = "BtnSave";
            this.BtnSave.Size = new System.Drawing.Size(72, 32);
            this.BtnSave.TabIndex = 6;
            this.BtnSave.Text = "&Salvar";
            this.BtnSave.UseVisualStyleBackColor = true;
            // 
            // BtnDelete
            // 
            this.BtnDelete.Location = new System.Drawing.Point(272, 240);
            this.BtnDelete.Name = "BtnDelete";
            this.BtnDelete.Size = new System.Drawing.Size(72, 32);
            this.BtnDelete.TabIndex = 7;
            this.BtnDelete.Text = "&Deletar";
            this.BtnDelete.UseVisualStyleBackColor = true;
            // 
            // BtnClose
            // 
            this.BtnClose.Location = new System.Drawing.Point(344, 312);
            this.BtnClose.Name = "BtnClose";
            this.BtnClose.Size = new System.Drawing.Size(72, 32);
            this.BtnClose.TabIndex = 14;
            this.BtnClose.Text = "&Fechar";
            this.BtnClose.UseVisualStyleBackColor = true;
            // 
            // BtnSearch
            // 
            this.BtnSearch.Location = new System.Drawing.Point(112, 312);
            this.BtnSearch.Name = "BtnSearch";
            this.BtnSearch.Size = new System.Drawing.Size(72, 32);
            this.BtnSearch.TabIndex = 13;
            this.BtnSearch.Text = "&Procurar";
            this.BtnSearch.UseVisualStyleBackColor = true;
            // 
            // LblSearch
            // 
            this.LblSearch.AutoSize = true;
            this.LblSearch.Location = new System.Drawing.Point(8, 291);
            this.LblSearch.Name = "LblSearch";
            this.LblSearch.Size = new System.Drawing.Size(133, 15);
            this.LblSearch.TabIndex = 11;
            this.LblSearch.Text = "Procurar  [EstudanteID]";
            // 
            // TxtSearch
            // 
            this.TxtSearch.BackColor = System.Drawing.Color.White;
            this.TxtSearch.Location = new System.Drawing.Point(8, 317);
            this.TxtSearch.MaxLength = 5;
            this.TxtSearch.Name = "TxtSearch";
            this.TxtSearch.Size = new System.Drawing.Size(96, 21);
            this.TxtSearch.TabIndex = 12;
            // 
            // BtnReset
            // 
            this.BtnReset.Location = new System.Drawing.Point(344, 240);
            this.BtnReset.Name = "BtnReset";
            this.BtnReset.Size = new System.Drawing.Size(72, 32);
            this.BtnReset.TabIndex = 8;
            this.BtnReset.Text = "&Resetar";
            this.BtnReset.UseVisualStyleBackColor = true;
            // 
            // BtnViewAll
            // 
            this.BtnViewAll.Location = new System.Drawing.Point(306, 272);
            this.BtnViewAll.Name = "BtnViewAll";
            this.BtnViewAll.Size = new System.Drawing.Size(72, 32);
            this.BtnViewAll.TabIndex = 9;
            this.BtnViewAll.Text = "Ve&r Todos";
            this.BtnViewAll.UseVisualStyleBackColor = true;
            // 
            // FrmMain
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 15F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            this.ClientSize = new System.Drawing.Size(423, 351);
            this.Controls.Add(this.BtnViewAll);
            this.Controls.Add(this.BtnClose);
            this.Controls.Add(this.BtnReset);
            this.Controls.Add(this.TxtSearch);
            this.Controls.Add(this.LblSearch);
            this.Controls.Add(this.BtnSearch);
            this.Controls.Add(this.BtnDelete);
            this.Controls.Add(this.BtnSave);
            this.Controls.Add(this.BtnEdit);
            this.Controls.Add(this.BtnCreate);
            this.Controls.Add(this.GroupCourseDetails);
            this.Controls.Add(this.GroupPersonalInformations);
            this.Controls.Add(this.TxtStudentID);
            this.Controls.Add(this.LblStudentID);
            this.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.Name = "FrmMain";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Estudantes - Matricula";
            this.GroupPersonalInformations.ResumeLayout(false);
            this.GroupPersonalInformations.PerformLayout();
            this.GroupCourseDetails.ResumeLayout(false);
            this.GroupCourseDetails.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
