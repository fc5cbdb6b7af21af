/*
 * Drives one card-terminal transaction through files. The caller sets paths, amount and type with
 * InitializeChipAndPin, which deletes old receipt and answer files. ActivateChipAndPin then writes
 * a request of numbered key=value lines separated by CR and starts a polling timer. Each tick
 * calls HandleFileChanged, which waits for the answer file and has ProcessOutputPath load both
 * receipts and scan the answer line by line. ProcessOutput maps each "3=" code to a result and a
 * Hold, Approved or Rejected state. Once a decisive state is found, or the answer ends undecided,
 * the callback from setCardTransactionFinished is invoked with the state and this instance, and
 * the flags shared across ticks keep it from firing again.
 */
using System;
using System.IO;
using System.Globalization;
using System.Windows.Forms;
using System.Timers;
namespace PrivaVia
{
	/// <summary>
	/// Outcome handed to the callback; Hold means no decisive code has been read, and ProcessOutput
	/// also sets it for codes 20, 42 and 46.
	/// </summary>
	public enum ChipAndPinOutputProcessState
	{
		Hold,
		Rejected,
		Approved
	}
	/// <summary>
	/// Detailed outcome set by ProcessOutput from a "3=" line; NotProcessed is what any line
	/// matching no code leaves behind.
	/// </summary>
	public enum TransactionResult
	{
		ApprovedOnLine,
		ApprovedOffLine,
		ApprovedManual,
		DeclinedOnLine,
		DeclinedOffLine,
		Cancelled,
		CaptureCardDeclinedOnLine,
		TransactionAborted,
		PreSalesCompleted,
		PreSalesRejected,
		CardNumberNotMatched,
		ExpiryDateNotMatched,
		InvalidTransactionState,
		TransactionNotValidForRequestedOperation,
		InvalidPGTR,
		StatusBusy,
		StatusNotBusy,
		NotProcessed
	}
	public class YesPayChipAndPin
	{
		/// <summary>
		/// Mapped by setTransTypes to the request's "2=" value: Sales becomes 0, CashBack 9 and
		/// Refunds 20.
		/// </summary>
		public enum TransactionType
		{
			Sales,
			Refunds,
			CashBack
		}
		/// <summary>
		/// Set once the callback has fired; from then on every tick returns at once.
		/// </summary>
		bool isProcessedThrown = false;
		/// <summary>
		/// Set while an answer file is being read, so a tick that arrives in the meantime leaves at
		/// once.
		/// </summary>
		bool isProcessing = false;
		/// <summary>
		/// True when the last line read started with "99=" or a decisive code was found;
		/// HandleFileChanged uses it to tell an answer still being written from a complete one with
		/// no decisive code.
		/// </summary>
		bool isEofReached = false;

		/// <summary>
		/// A Windows Forms timer raises Tick through the UI thread's message loop, so polling and
		/// the callback run on that thread and need a running message loop.
		/// </summary>
		System.Windows.Forms.Timer aTimer = new System.Windows.Forms.Timer();
		
		/// <summary>
		/// Filled by ProcessOutputPath from the receipt files before the callback runs, so the
		/// callback can read both texts.
		/// </summary>
		public string MainReceiptText = string.Empty;
		public string CustomerReceiptText = string.Empty;

		/// <summary>
		/// Invoked with the final state and this instance, from which the receipt texts and other
		/// properties can be read.
		/// </summary>
		public delegate void DelegateCardTransactionFinished(ChipAndPinOutputProcessState Result,YesPayChipAndPin ObjChipAndPin);
		DelegateCardTransactionFinished DelegateCardTransactionFinishedObj;
		/// <summary>
		/// Reset by ProcessOutput for every line, so after a scan it holds the decisive line's
		/// value, or NotProcessed if the last line read matched no code.
		/// </summary>
		TransactionResult CurrentTransactionResult = TransactionResult.NotProcessed;
		/// <summary>
		/// ProcessOutput does not reset this, so a line with no known code leaves whatever state an
		/// earlier line set.
		/// </summary>
		ChipAndPinOutputProcessState CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Hold;
		/// <summary>
		/// The FileSystemWatcher constructor throws ArgumentException if this directory does not
		/// exist, so creating an instance needs it.
		/// </summary>
		FileSystemWatcher CtrlFileSystemWatcher = new FileSystemWatcher(@"C:\YESEFT\FILE");
		
		/// <summary>
		/// Must be called before the answer arrives, because HandleFileChanged invokes the stored
		/// delegate directly.
		/// </summary>
		public void setCardTransactionFinished(DelegateCardTransactionFinished dgate)
		{
			DelegateCardTransactionFinishedObj = dgate;
		}
		private string _CardDetails = string.Empty;
		private string m_AuthCode;
		public string AuthCode
		{
			get
			{
				return m_AuthCode;
			}
			set
			{
				m_AuthCode = value;
			}
		}
		private string TransID;
		public TransactionType TransType;
		private string YESPAYTRANSTYPE = string.Empty; 
		/// <summary>
		/// Stores every setting and only then calls KillFiles, which builds its paths from these
		/// properties. Deleting the old receipts and answer first means a later File.Exists on the
		/// answer path sees only this transaction's answer. The timer stays disabled until
		/// ActivateChipAndPin.
		/// </summary>
		public void InitializeChipAndPin(string nInputDirectory,string nInputFileName,string nOutputDirectory,string nOutputFileName,string nReceiptDirectory,string nMainReceiptFileName,string nCustomerReceiptFileName,float nMoneyToCharge,TransactionType ntType,string TransactionID)
		{
			InputDirectory = nInputDirectory;
			InputFileName = nInputFileName;
			OutputDirectory = nOutputDirectory;
			OutputFile = nOutputFileName;
			ReceiptDirectory = nReceiptDirectory;
			MainReceiptFileName = nMainReceiptFileName;
			CustomerReceiptFileName = nCustomerReceiptFileName;
			MoneyToCharge = nMoneyToCharge;
			TransType = ntType;
			TransID = TransactionID;
			aTimer.Enabled = false;
			// ActivateChipAndPin replaces this with 100 ms when it enables the timer.
			aTimer.Interval = 50;
			KillFiles();
		}
		/// <summary>
		/// Polling entry point: the answer file is checked on every tick rather than in a
		/// file-system event, so null sender and arguments are passed.
		/// </summary>
		void aTimer_Tick(object sender, EventArgs e)
		{
			HandleFileChanged(null, null);
		}
		/// <summary>
		/// Runs once the output file exists. A file read to its closing "99=" line without a decisive
		/// result is reported once as Rejected; one without that line yet is read again next tick.
		/// </summary>
		void HandleFileChanged(object sender, FileSystemEventArgs e)
		{
			if (isProcessedThrown) //When Event raised again after it has already been processed.
				return;
			if (isProcessing)	//Flag for prevening IO Event firing again due to AV programs.
				return;
			string FilePath = OutputDirectory + @"\" + OutputFile.ToString();
			if (File.Exists(FilePath))
			{
				// Set before parsing, so later ticks return early even if parsing throws. It is
				// cleared only while the terminal is still writing the file.
				isProcessing = true;
				// True means a decisive code was found. False means the lines ran out, either
				// while the file is still being written (isEofReached false, tried again next
				// tick) or after the closing line.
				if (!ProcessOutputPath())
				{
					if (!isEofReached)
					{
						isProcessing = false;
						return;
					}
                    // A complete answer with no decisive code, for example "3=42" followed by
                    // "99=", is reported as Rejected.
                    CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Rejected;
                    DelegateCardTransactionFinishedObj(CurrentChipAndPinOutputProcessState, this);
                    isProcessedThrown = true;
				}

				// On the Rejected path above the callback has already fired, so only the timer is
				// stopped; otherwise the decisive state found by ProcessOutputPath is reported
				// here.
				if (isProcessedThrown)
				{
					aTimer.Enabled = false;
				}
				else
				{
					aTimer.Enabled = false;
					DelegateCardTransactionFinishedObj(CurrentChipAndPinOutputProcessState, this);
					isProcessedThrown = true;
				}
			}
		}
		/// <summary>
		/// Matches the whole line exactly, so "3=1" is an online approval while "3=10" or "3=1 "
		/// match nothing. Example: "3=4" gives DeclinedOnLine and Rejected, while "3=20" gives
		/// PreSalesCompleted with Hold, so scanning goes on.
		/// </summary>
		void ProcessOutput(string Code)
		{
			CurrentTransactionResult = TransactionResult.NotProcessed;
			switch (Code)
			{
				case "3=1":
					CurrentTransactionResult = TransactionResult.ApprovedOnLine;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Approved;
					break;
				case "3=2":
					CurrentTransactionResult = TransactionResult.ApprovedOffLine;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Approved;
					break;
				case "3=3":
					CurrentTransactionResult = TransactionResult.ApprovedManual;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Approved;
					break;
				case "3=4":
					CurrentTransactionResult = TransactionResult.DeclinedOnLine;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Rejected;
					break;
				case "3=5":
					CurrentTransactionResult = TransactionResult.DeclinedOffLine;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Rejected;
					break;
				case "3=9":
					CurrentTransactionResult = TransactionResult.Cancelled;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Rejected;
					break;
				case "3=16":
					CurrentTransactionResult = TransactionResult.CaptureCardDeclinedOnLine;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Rejected;
					break;
				case "3=19":
					CurrentTransactionResult = TransactionResult.TransactionAborted;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Rejected;
					break;
				case "3=20":
					CurrentTransactionResult = TransactionResult.PreSalesCompleted;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Hold;
					break;
				case "3=21":
					CurrentTransactionResult = TransactionResult.PreSalesRejected;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Rejected;
					break;
				case "3=22":
					CurrentTransactionResult = TransactionResult.CardNumberNotMatched;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Rejected;
					break;
				case "3=23":
					CurrentTransactionResult = TransactionResult.ExpiryDateNotMatched;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Rejected;
					break;
				case "3=24":
					CurrentTransactionResult = TransactionResult.InvalidTransactionState;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Rejected;
					break;
				case "3=25":
					CurrentTransactionResult = TransactionResult.TransactionNotValidForRequestedOperation;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Rejected;
					break;
				case "3=26":
					CurrentTransactionResult = TransactionResult.InvalidPGTR;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Rejected;
					break;
				case "3=42":
					CurrentTransactionResult = TransactionResult.StatusBusy;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Hold;
					break;
				case "3=46":
					CurrentTransactionResult = TransactionResult.StatusNotBusy;
					CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Hold;
					break;

			}
			if (CurrentChipAndPinOutputProcessState == ChipAndPinOutputProcessState.Hold)
				CurrentChipAndPinOutputProcessState = ChipAndPinOutputProcessState.Hold;
		}
		public string CardDetails()
		{
			return _CardDetails;
		}
		/// <summary>
		/// Loads both receipts first, so they must already exist when the answer file appears. It
		/// then reads the answer line by line and returns true at the first line that makes the
		/// state Approved or Rejected, or false if the lines run out first.
		/// </summary>
		bool ProcessOutputPath()
		{
			System.IO.StreamReader myFile;
			// Receipts are read from ReceiptDirectory, where KillFiles deletes them.
			string FilePath = ReceiptDirectory;
			//Main reciept;
			myFile = File.OpenText(FilePath + @"\" + MainReceiptFileName.ToString());
			string s = string.Empty;
			s = myFile.ReadToEnd();
			myFile.Close();
			MainReceiptText = s;
			//Customer Reciept;
				myFile = File.OpenText(FilePath + @"\" + CustomerReceiptFileName.ToString());
				 s = string.Empty;
					s = myFile.ReadToEnd();
				myFile.Close();
				 CustomerReceiptText = s;
				
				_CardDetails = string.Empty;
				myFile = File.OpenText(OutputDirectory.ToString() + @"\" + OutputFile.ToString());
				
				// Peek returns -1 at end of stream; a next character of '\0' also ends the loop.
				while (myFile.Peek() > 0)
				{
					// ReadLine ends a line at CR, LF or CRLF, so any of these separators splits
					// the answer into codes.
					String myLine = myFile.ReadLine();
					// The terminal ends its answer with a "99=" line; until then it is still writing.
					isEofReached = myLine.StartsWith("99=");
					ProcessOutput(myLine);
					// Approved and Rejected both end the scan with isEofReached forced true, so
					// HandleFileChanged treats the answer as complete even before a "99=" line
					// arrives.
					if (CurrentChipAndPinOutputProcessState == ChipAndPinOutputProcessState.Approved)
					{
						myFile.Close();
						isEofReached = true;
						return true;
					}
					else if (CurrentChipAndPinOutputProcessState == ChipAndPinOutputProcessState.Rejected)
					{
						myFile.Close();
						isEofReached = true;
						return true;
					}
				}
				myFile.Close();
				return false;
		}
		/// <summary>
		/// Splits only on the first character of splitChar: Split("a;b", ";x") gives "a" and "b".
		/// An empty splitChar throws IndexOutOfRangeException.
		/// </summary>
		public static String[] Split(String baseString, String splitChar)
		{
			char[] splitter = { splitChar.ToCharArray()[0] };
			return baseString.Split(splitter);
		}
		/// <summary>
		/// Chr(13) yields the carriage return that separates the request's lines.
		/// </summary>
		private char Chr(int i)
		{
			return System.Convert.ToChar(i);
		}
		#region "Properties"
		#region "Card Details"
		string _CardNumber = string.Empty;
		public string CardNumber
		{
			get
			{
				return _CardNumber;
			}
			set
			{
				_CardNumber = value;
			}
		}
		string _ExpiryDate = string.Empty;
		public string ExpiryDate
		{
			get
			{
				return _ExpiryDate;
			}
			set
			{
				_ExpiryDate = value;
			}
		}
		string _StartDate = string.Empty;
		public string StartDate
		{
			get
			{
				return _StartDate;
			}
			set
			{
				_StartDate = value;
			}
		}
		string _IssueNumber = string.Empty;
		public string IssueNumber
		{
			get
			{
				return _IssueNumber;
			}
			set
			{
				_IssueNumber = value;
			}
		}
		string _CVV = string.Empty;
		public string CVV
		{
			get
			{
				return _CVV;
			}
			set
			{
				_CVV = value;
			}
		}
		string _AddressLine1 = string.Empty;
		public string AddressLine1
		{
			get
			{
				return _AddressLine1;
			}
			set
			{
				_AddressLine1 = value;
			}
		}
		string _AddressLine2 = string.Empty;
		public string AddressLine2
		{
			get
			{
				return _AddressLine2;
			}
			set
			{
				_AddressLine2 = value;
			}
		}
		string _PostCode = string.Empty;
		public string PostCode
		{
			get
			{
				return _PostCode;
			}
			set
			{
				_PostCode = value;
			}
		}
		string _CNP = string.Empty;
		/// <summary>
		/// The value "1" adds card fields 5 to 12 to the request; any other value sends only fields
		/// 1 to 3.
		/// </summary>
		public string CardNotPresent
		{
			get
			{
				return _CNP;
			}
			set
			{
				_CNP = value;
			}
		}
		#endregion "Card Details"
		float _MoneyToCharge = 0;
		public float MoneyToCharge
		{
			get 
			{ 
				return _MoneyToCharge; 
			}
			set 
			{ 
				_MoneyToCharge = value ; 
			}
		}
		string _inputDir = string.Empty;
		public string InputDirectory
		{
			get
			{
				return _inputDir;
			}
			set
			{
				_inputDir = value;
			}
		}
		string _inputFileName = string.Empty;
		public string InputFileName
		{
			get
			{
				return _inputFileName;
			}
			set
			{
				_inputFileName = value;
			}
		}
		string _outputDir_g = string.Empty;
		public string OutputDirectory
		{
			get
			{
				return _outputDir_g;
			}
			set
			{
				_outputDir_g = value;
			}
		}
		private string _BranchInfo = string.Empty;

		public string BranchInfo
		{
			get { return _BranchInfo; }
			set { _BranchInfo = value; }
		}
		string _outputFile_g = string.Empty;
		/// <summary>
		/// HandleFileChanged polls OutputDirectory\OutputFile for the terminal's answer.
		/// </summary>
		public string OutputFile
		{
			get
			{
				return _outputFile_g;
			}
			set
			{
				_outputFile_g = value;
			}
		}
		string _receiptDir_g = string.Empty;
		public string ReceiptDirectory
		{
			get
			{
				return _receiptDir_g;
			}
			set
			{
				_receiptDir_g = value;
			}
		}
		string _MainReceiptFileName = string.Empty;
		public string MainReceiptFileName
		{
			get
			{
				return _MainReceiptFileName;
			}
			set
			{
				_MainReceiptFileName = value;
			}
		}
		string _CustomerReceiptFileName = string.Empty;
		public string CustomerReceiptFileName
		{
			get
			{
				return _CustomerReceiptFileName;
			}
			set
			{
				_CustomerReceiptFileName = value;
			}
		}
		#endregion "Properties"
		#region "Public Methods"
		/// <summary>
		/// Builds the request as CR-terminated key=value lines, writes it to
		/// InputDirectory/InputFileName and enables the polling timer. Example: TransID "A7",
		/// Sales, 12.5, and CardNotPresent other than "1" give "1=A7", "2=0", "3=12.5" and "99=",
		/// each followed by CR.
		/// </summary>
		public void ActivateChipAndPin()
		{
			CtrlFileSystemWatcher.EnableRaisingEvents = true;
			// Runs before field 2 is written, so YESPAYTRANSTYPE matches the current TransType.
			setTransTypes();

			String InputFilePath = InputDirectory.ToString() + "/" + InputFileName.ToString();
			StreamWriter componentWriter;
			// File.CreateText replaces any file already at this path.
			componentWriter = File.CreateText(InputFilePath);


			System.Text.StringBuilder Str = new System.Text.StringBuilder();
			Str.Append("1=" + TransID.ToString());
			Str.Append(Chr(13));
			Str.Append("2=" + YESPAYTRANSTYPE.ToString());
			Str.Append(Chr(13));
			// The float formats with the invariant culture, so the decimal separator is always
			// a point.
			Str.Append("3=" + MoneyToCharge.ToString(CultureInfo.InvariantCulture));
			if (CardNotPresent.ToString() == "1")
			{
				Str.Append(Chr(13));
				Str.Append("5=" + CardNumber.ToString());
				Str.Append(Chr(13));
				Str.Append("6=" + ExpiryDate.ToString());
				Str.Append(Chr(13));
				Str.Append("7=" + CVV.ToString());
				Str.Append(Chr(13));
				// Field 8 is AddressLine1, AddressLine2 and PostCode joined by spaces; field 9
				// repeats PostCode on its own.
				Str.Append("8=" + AddressLine1.ToString());
				Str.Append(" " + AddressLine2.ToString());
				Str.Append(" " + PostCode.ToString());
				Str.Append(Chr(13));
				Str.Append("9=" + PostCode.ToString());
				Str.Append(Chr(13));
				Str.Append("10=" + StartDate.ToString());
				Str.Append(Chr(13));
				Str.Append("11=" + IssueNumber.ToString());
				Str.Append(Chr(13));
				Str.Append("12=" + CardNotPresent.ToString());
			}
			Str.Append(Chr(13));
			Str.Append("99=");
			Str.Append(Chr(13));

			componentWriter.Write(Str.ToString());
			componentWriter.Close();
			//Start Wating on result file.
			aTimer.Enabled = true;
			// 100 ms replaces the 50 ms set in InitializeChipAndPin.
			aTimer.Interval = 100;
			aTimer.Tick += new EventHandler(aTimer_Tick);
		}
		public void KillFileSystemWatcher()
		{
			CtrlFileSystemWatcher.Dispose();
			GC.Collect();
		}
		/// <summary>
		/// Deletes whichever of the main receipt, customer receipt and answer files exist, using
		/// paths built from the current properties. It returns true in every case, including when
		/// none existed.
		/// </summary>
		public bool KillFiles()
		{
			String ReceiptFilePath = string.Empty;
			String CustomerReceiptFilePath = string.Empty;
			String OutputFileFilePath = string.Empty;
			ReceiptFilePath = ReceiptDirectory.ToString() + @"\" + MainReceiptFileName.ToString();
			CustomerReceiptFilePath = ReceiptDirectory.ToString() + @"\" + CustomerReceiptFileName.ToString();
			OutputFileFilePath = OutputDirectory.ToString() + @"\" + OutputFile.ToString();
			if (File.Exists(ReceiptFilePath))
			{
				FileInfo myFile = new FileInfo(ReceiptFilePath);
				myFile.Delete();
			}
			if (File.Exists(CustomerReceiptFilePath))
			{
				FileInfo myFile = new FileInfo(CustomerReceiptFilePath);
				myFile.Delete();
			}
			if (File.Exists(OutputFileFilePath))
			{
				FileInfo myFile = new FileInfo(OutputFileFilePath);
				myFile.Delete();
			}

			return true;
		}
		#endregion "Public Methods"
		/// <summary>
		/// A TransType outside these three cases leaves YESPAYTRANSTYPE unchanged.
		/// </summary>
		private void setTransTypes()
		{
			switch (TransType)
			{
				case TransactionType.Sales:
					YESPAYTRANSTYPE = "0";
					break;
				case TransactionType.CashBack:
					YESPAYTRANSTYPE = "9";
					break;
				case TransactionType.Refunds:
					YESPAYTRANSTYPE = "20";
					break;
			}
		}
	}
}
