/*
 * Holds path constants, shared system date fields and the enums for account types, vouchers, form
 * actions, row and dialog states, configuration keys and combo-box choices. Many enums give
 * several names to one number, so stored or compared values carry only the number, and which name
 * such a value prints back as is not fixed. Members tagged with EnumDescription feed
 * EnumHelper.ToList. There the description becomes the display text, and a member flagged
 * optional, such as an "Any" entry, is left out unless optional items are requested.
 */
using Microsoft.VisualBasic;
using System;

namespace QUATATIX.bradeRix.Common
{
    public static class Common
    {
        /// <summary>
        /// This is a relative folder name. DefaultReportPath nests Reports inside it, and the
        /// verbatim string keeps the backslash literal.
        /// </summary>
        public const string DefaultFilesPath = "Default";
        public const string DefaultReportPath = @"Default\Reports";

        // System Parameters 

        // min and max dates that can be passed by the system
        public static DateTime SysMinDate;
        public static DateTime SysMaxDate;

        /// <summary>
        /// Like the bounds above, this is a shared mutable static with no initializer. It reads as
        /// default(DateTime) until some code assigns it.
        /// </summary>
        public static DateTime SysOpBalDate;

        /// <summary>
        /// Ledger categories are numbered 1 to 32. Customer and Wages reuse Debtors (16) and
        /// DirectExpenses (14), so a stored 16 tests equal to both Debtors and Customer.
        /// </summary>
        public enum AccTypesEnum
        {
            Asset = 1,
            Liability = 2,
            Revenue = 3,
            Expense = 4,
            FixedAssets = 5,
            Investments = 6,
            CurrentAsstes = 7,
            LoansLiability = 8,
            CurrentLiabilities = 9,
            SalesAccounts = 10,
            DirectIncome = 11,
            IndirectIncome = 12,
            PurchaseAccounts = 13,
            DirectExpenses = 14,
            IndirectExpenses = 15,
            Debtors = 16,
            Creditors = 17,
            BankLoans = 18,
            BankAccounts = 19,
            CashinHand = 20,
            SecuredLoans = 21,
            UnsecuredLoans = 22,
            TaxesandDuities = 23,
            StockinHand = 24,
            Employees = 25,
            Workers = 26,
            NominalAccountPnL = 27,
            NominalAccountBS = 28,
            Roundedoff = 29,
            SuspenseAccount = 30,
            CapitalAccounts = 31,
            ServicesAccount = 32,
            Customer = Debtors,
            Wages = DirectExpenses
        }

        /// <summary>
        /// Values name fixed ledger accounts by number, so they must not be renumbered.
        /// </summary>
        /// <summary>
        /// The account types an item's sales, purchase and tax accounts are chosen from.
        /// </summary>
        public enum AccTypeIDEnum
        {
            /// <summary>
            /// Each member copies an AccTypesEnum number: Sales is 10, Income 32, Expenses 13 and
            /// CurrentLiability 23. An int cast between the two enums keeps the meaning, and
            /// renumbering AccTypesEnum moves these as well.
            /// </summary>
            Sales = AccTypesEnum.SalesAccounts,
            Income = AccTypesEnum.ServicesAccount,
            Expenses = AccTypesEnum.PurchaseAccounts,
            CurrentLiability = AccTypesEnum.TaxesandDuities
        }

        /// <summary>
        /// ServiceTax reuses 7, so once stored it cannot be told apart from TaxExemptItem.
        /// </summary>
        public enum AccountsEnum
        {
            Sales = 1,
            Cash = 2,
            Roundedoff = 3,
            Services = 4,
            Purchase = 5,
            WagesPaid = 6,
            TaxExemptItem = 7,
            ServiceTax = TaxExemptItem
        }

        // this enum is for forms we will name the form as 
        // edit if the ID is passed else addnew
        public enum Action
        {
            /// <summary>
            /// AddNew is 0, the enum's default, so an Action that was never set reads as AddNew.
            /// Add and Create are also 0, and Save is 1 like Edit.
            /// </summary>
            AddNew = 0,
            Edit = 1,
            Add = AddNew,
            Create = AddNew,
            Save = Edit
        }
        /// <summary>
        /// No member is 0, so default(AmountEnum) has no name.
        /// </summary>
        public enum AmountEnum
        {
            Dr = 1,
            Cr = 2
        }

        public enum Constraints
        {
            UNIQUE,
            NOTNULL
        }

        /// <summary>
        /// Any is flagged optional, so EnumHelper.ToList(typeof(DeliveryStatusEnum)) yields only 1
        /// "Not deliverd" and 2 "Deliverd". Passing ShowOptional as true adds 0 "Any".
        /// </summary>
        public enum DeliveryStatusEnum
        {
            [EnumDescription("Any", true)]
            Any = 0,
            [EnumDescription("Not deliverd", false)]
            NotDeliverd = 1,
            [EnumDescription("Deliverd", false)]
            Deliverd = 2
        }

        /// <summary>
        /// Without EnumDescription, EnumHelper.GetDescription falls back to the member name, e.g.
        /// "Female".
        /// </summary>
        public enum GenderEnum
        {
            Male = 1,
            Female = 2,
        }

        /// <summary>
        /// The descriptions add punctuation that names cannot hold, so Mr shows as "Mr.".
        /// isOptional defaults to false, so ToList lists every title.
        /// </summary>
        public enum HonorificsEum
        {
            [EnumDescription("Mr.")]
            Mr = 1,
            [EnumDescription("Mrs.")]
            Mrs = 2,
            [EnumDescription("Miss")]
            Miss = 3,
            [EnumDescription("Master")]
            Master = 4,
            [EnumDescription("Dr.")]
            Dr = 5,
            [EnumDescription("Er.")]
            Er = 6,
            [EnumDescription("Adv.")]
            Adv = 7
        }

        public enum JobCardStatusEnum
        {
            [EnumDescription("Any", true)]
            Any = 0,
            [EnumDescription("Not done", false)]
            NotDone = 1,
            [EnumDescription("Done", false)]
            Done = 2
        }

        public enum LockEnum
        {
            Unlocked = 1,
            Locked = 2
        }

        /// <summary>
        /// Numbered 1 to 7 like LookUpDateType, so an int cast between the two lands on the
        /// same-named date. This enum carries the captions.
        /// </summary>
        public enum LookUpDateEnum
        {
            [EnumDescription("Invoice date")]
            InvoiceDate = 1,
            [EnumDescription("Delivery date (to customer)")]
            DeliveryDateToCustomer = 2,
            [EnumDescription("Trial Date")]
            TrialDate = 3,
            [EnumDescription("Delivery date (by worker)")]
            DeliveryDateByWorker = 4,
            [EnumDescription("Assign date(to worker)")]
            AllotmentDate = 5,
            [EnumDescription("Completed date(by worker)")]
            CompletedDate = 6,
            [EnumDescription("Delivered date(to customer)")]
            DeliveredDate = 7
        }

        // enum for SalesOrders : lookupdate in combobox
        public enum LookUpDateType
        {
            /// <summary>
            /// The last three names are aliases: DeliveryDate is 7, FinalDeliveryDate is 2 and
            /// WorkerStartDate is 4.
            /// </summary>
            InvoiceDate = 1,
            DeliveryDateToCustomer = 2,
            TrialDate = 3,
            DeliveryDateByWorker = 4,
            AllotmentDate = 5,
            CompletedDate = 6,
            DeliveredDate = 7,
            DeliveryDate = DeliveredDate,
            FinalDeliveryDate = DeliveryDateToCustomer,
            WorkerStartDate = DeliveryDateByWorker
        }

        public enum MaritalStatusEnum
        {
            [EnumDescription("Married")]
            Married = 1,
            [EnumDescription("Single")]
            SinglePerson = 2
        }

        // list of states that is required by the cell object on master classes
        public enum MasterStatus
        {
            /// <summary>
            /// NotDirty to EndOfList take 0 to 4 implicitly, Saved is pinned to 5 and ERROR to 6.
            /// </summary>
            NotDirty,
            Dirty,
            Updated,
            CancelEdit,
            EndOfList,
            // The names the dialogs return and their callers test.
            Saved = 5,
            ERROR = 6,
            /// <summary>
            /// Each alias shares its target's number, e.g. Done, Add and InsertOK are all 2. A test
            /// against one of them is therefore true for all of them.
            /// </summary>
            IS_DIRTY = Dirty,
            Update = Updated, Done = Updated, ACTION_COMPLETE = Updated, Edited = Updated,
            Add = Updated, DataUpdated = Updated, Modify = Updated, InsertOK = Updated,
            DataAdded = Updated,
            IS_SAVED = Saved, Created = Saved,
            FormCancel = CancelEdit, Canceled = CancelEdit, CANCEL_ACTION = CancelEdit,
            DataCancelled = CancelEdit, ClosedByUser = CancelEdit, NoAction = CancelEdit,
            PostEntryNewRequest = EndOfList, AddNewData = EndOfList, Focus = EndOfList
        }

        // Managing UID of each master table created
        public enum MasterUIDEnum
        {
            /// <summary>
            /// Keys run consecutively from 2001 to 2013. The aliases reuse them, so AccountCode is
            /// 2001 like Worker.
            /// </summary>
            Worker = 2001,
            Customer = 2002,
            Invoice = 2003,
            Receipt = 2004,
            Payment = 2005,
            Payroll = 2006,
            Journal = 2007,
            StockTransfer = 2008,
            SalesOrder = 2009,
            PurchaseOrder = 2010,
            SalesQuote = 2011,
            Inventory = 2012,
            Service = 2013,
            AccountCode = Worker,
            CustomerUID = Customer,
            Payment_Voucher = Payment,
            PayrollKey = Payroll,
            Voucher = Receipt,
            CreateItemConfig = Inventory
        }

        public enum PR_PeriodTypeEnum
        {
            [EnumDescription("Custom Period", false)]
            Custom = 1,
            [EnumDescription("Payroll Period", false)]
            PayrollPeriods = 2
        }

        /// <summary>
        /// Post kinds take 1 to 8 and the slots A_Acc to E_Acc take 9 to 13. Aliases overlap across
        /// these groups: Debit and PayrollAcc are both 9, and Credit and PayrollWages are both 10.
        /// </summary>
        public enum PostEnum
        {
            SalesPost = 1,
            PurchasePost = 2,
            TaxPost = 3,
            SundryPost = 4,
            GenralPost = 5,
            PaymentPost = 6,
            ReceiptPost = 7,
            PayrollPost = 8,
            A_Acc = 9,
            B_Acc = 10,
            C_Acc = 11,
            D_Acc = 12,
            E_Acc = 13,
            Sales = SalesPost,
            Tax = TaxPost,
            Sundry = SundryPost,
            Debit = A_Acc,
            Credit = B_Acc,
            VCPostReceipt = ReceiptPost,
            /// <summary>
            /// VCPostReceipt, VCPostSundry and other all hold 7.
            /// </summary>
            VCPostSundry = ReceiptPost,
            other = ReceiptPost,
            Payment = PaymentPost,
            PaymentPostings = PaymentPost,
            VcSP = GenralPost,
            PayrollAcc = A_Acc,
            PayrollWages = B_Acc
        }

        public enum ProcessStatusEnum
        {
            [EnumDescription("Under process", false)]
            UnderProcess = 1,
            [EnumDescription("Finished", false)]
            Finished = 2
        }

        public enum QuickFindFindByEnum
        {
            [EnumDescription("Customer Name", false)]
            CustomerName = 1,
            [EnumDescription("Mobile Number", false)]
            MobileNumber = 2,
            [EnumDescription("Company", false)]
            Company = 3,
            [EnumDescription("Barcode", false)]
            Barcode = 4,
            [EnumDescription("Email", false)]
            Email = 5
        }

        /// <summary>
        /// Numbering starts at 0, so an unset value reads as InvoiceBarcode.
        /// </summary>
        public enum QuickFindLookINEnum
        {
            [EnumDescription("Invoice Number[Barcode]", false)]
            InvoiceBarcode = 0,
            [EnumDescription("Invoice Number[Manual]", false)]
            InvoiceNumber = 1,
            [EnumDescription("Customer Information", false)]
            CustomerInformation = 2
        }

        // reports in financial year
        public enum ReportPeriodEnum
        {
            /// <summary>
            /// None of the seven periods is optional, so ToList returns all of them with these
            /// captions.
            /// </summary>
            [EnumDescription("Current date", false)]
            Daily = 1,
            [EnumDescription("Current month", false)]
            Monthly = 2,
            [EnumDescription("Quarter 1", false)]
            Quarter1 = 3,
            [EnumDescription("Quarter 2", false)]
            Quarter2 = 4,
            [EnumDescription("Quarter 3", false)]
            Quarter3 = 5,
            [EnumDescription("Quarter 4", false)]
            Quarter4 = 6,
            [EnumDescription("Current financial year", false)]
            FinancialYear = 7
        }

        // state of row tracking for save mechanisation
        public enum RowState
        { Insert, Update, Delete, Unchanged, Detached, Locked,
            // Other names the data layer and the business objects give the same states.
            Inserted = Insert, RowAdded = Insert, NewRow = Insert, rsNewRow = Insert, Added = Insert,
            /// <summary>
            /// The base states take 0 to 5 in order: Insert 0, Update 1, Delete 2, Unchanged 3,
            /// Detached 4, Locked 5. Every alias stores one of these numbers, so Null, Unknown,
            /// Updated, Inactive and Clean all read as Insert.
            /// </summary>
            Null = Insert, Unknown = Insert, Updated = Insert, Inactive = Insert, Clean = Insert,
            /// <summary>
            /// Everything from Modified to rowLoad, including Dirty and UnModified, is 1.
            /// </summary>
            Modified = Update, RowEdited = Update, Edited = Update, UpdateRow = Update,
            rsUpdateRow = Update, Dirty = Update, UnModified = Update, rowLoad = Update,
            Deleted = Delete, RowDeleted = Delete, DeleteRow = Delete, rsDeleteRow = Delete,
            rowDelete = Delete,
            /// <summary>
            /// Detached and Locked have no alias, and only No_Change and Rejected share 3.
            /// </summary>
            No_Change = Unchanged, Rejected = Unchanged,
            // ... and the forms.
            AddNew = Insert, AddedState = Insert, Create = Insert, NEW = Insert, NEW_CONCLUDED = Insert,
            NewRecord = Insert, NewBusinessObject = Insert, Decleared = Insert, UnInitialized = Insert,
            /// <summary>
            /// The form-side names follow the same scheme: Alive through NormalRow are 1, and
            /// DeletedRow, DeletedBusinessObject and Removed are 2.
            /// </summary>
            Alive = Update, ExistingRow = Update, ExistingState = Update, ExistingBusinessObject = Update,
            ModifiedRow = Update, COMPLETED = Update, Saved = Update, Stored = Update, NormalRow = Update,
            DeletedRow = Delete, DeletedBusinessObject = Delete, Removed = Delete
        }

        public enum StatusEnum
        {
            Enabled = 1,
            Disabled = 2
        }

        // static system configuration enum
        // we will be using the pk field as the uid for the system configuration table
        public enum SysConfigEnum
        {
            /// <summary>
            /// These numbers are configuration row keys from 999 to 1005. Aliases address the same
            /// rows, so four names all reach row 1002.
            /// </summary>
            DbVersion = 999,
            DelDateMargin = 1000,
            TrialDateMargin = 1001,
            ReportDefaultPeriod = 1002,
            RealTimeCurrentDate = 1003,
            MasterSetup = 1004,
            Authentication = 1005,
            ProgramDatabaseVersion = DbVersion,
            DefaultDeliveryDate = DelDateMargin,
            DefaultTrialDate = TrialDateMargin,
            DateSearchField = ReportDefaultPeriod,
            DefReportPeriod = ReportDefaultPeriod,
            GenralReportPeriod = ReportDefaultPeriod,
            Company_Current_Report_Period = ReportDefaultPeriod,
            QUATATIX_USER_AUTH = Authentication
        }

        // enum to defime the trial status choosable from combobox
        public enum TrialStatusEmum
        {
            /// <summary>
            /// Any is optional and hidden by default. Here Done is 1 and Notdone is 2, the reverse
            /// of JobCardStatusEnum's order.
            /// </summary>
            [EnumDescription("Any", isOptional: true)]
            Any = 0,
            [EnumDescription("Done", false)]
            Done = 1,
            [EnumDescription("Not done", false)]
            Notdone = 2
        }

        // enums for dl layer operations
        // units information
        public enum UnitsEnum
        {
            NOS = 1
        }

        // defines the type of user (admin or user)
        public enum UserEnum
        {
            /// <summary>
            /// The values are implicit: Administrator is 0, which makes it default(UserEnum), and
            /// User is 1.
            /// </summary>
            [EnumDescription("Luca Administrator", false)]
            Administrator,
            [EnumDescription("Luca User", false)]
            User
        }

        //////////////////////// BILLING ////////////

        // types of vouchers defined by their enumeration value
        public enum VoucherEnum
        {
            Sales = 1,
            Receipt = 2,
            Purchase = 3,
            Payment = 4,
            Contra = 5,
            Journal = 6,
            SalesOrder = 7,
            PurchaseOrder = 8,
            SalesReturn = 9,
            PurchaseReturn = 10,
            StockTransfer = 11,
            Posting = 12,
            Payroll = 13,
            /// <summary>
            /// NA is listed after the others but is pinned to 0. The aliases below reuse existing
            /// numbers, e.g. OpeningBalance is 12 and CashReceipt is 2.
            /// </summary>
            NA = 0,
            OpeningBalance = Posting,
            SaleInvoice = Sales,
            Invoice = Sales,
            CashInvoice = Sales,
            PurchaseInvoice = Sales,
            CashReceipt = Receipt,
            CashPayment = Payment,
            PayrollBook = Payroll
        }

        public enum VoucherStatusEnum
        {
            Active = 1,
            Cancel = 2
        }

        // in id card managment
        // lookup for the worker combo box in InCard
        public enum WorkerLookupEnum
        {
            /// <summary>
            /// Neither choice is optional, so ToList shows both captions.
            /// </summary>
            [EnumDescription("Process wise workers", false)]
            ProcessWiseWorkers = 1,
            [EnumDescription("Show all wrkers", false)]
            ShowAllWorkers = 2
        }

        /// <summary>
        /// ALL is declared last, but Enum.GetValues sorts by value, so ToList with ShowOptional
        /// puts "All" first. Yes and No have no description and display their names.
        /// </summary>
        public enum YesNoEnum
        {
            Yes = 1,
            No = 2,
            [EnumDescription("All", true)]
            ALL = 0
        }

        /// <summary>
        /// The optional Any (0) is dropped from ToList unless ShowOptional is true.
        /// </summary>
        public enum priorityEnum
        {
            [EnumDescription("Any", true)]
            Any = 0,
            [EnumDescription("Normal", false)]
            Normal = 1,
            [EnumDescription("Urgent", false)]
            Urgent = 2
        }
    }

}
