using System;
using System.Collections;
using System.Windows.Forms;
using System.Threading;
using System.IO;

namespace WelroNix
{
	/// <summary>
	/// Drives one card transaction at a time: a request file is written, a watcher and a worker
	/// thread wait for the response file, and the parsed status is raised through
	/// TransactionStatusUpdated.
	/// </summary>
	public class CommServer
	{
		private String _AVSMessage="";
		private string _CardType="";
		private string _FileSeqNumber;
		private string _IssueNumber;
		private string _cardNumber;
		private string _expiry;
		private string _MerchantNumber;
		private string _issueDate;
		private string _TerminalId;
		private bool _IsThreadreadyToclose;
		private string _RefPhonenumber;
		private Control _parentWin;
		private string _MerchantId;
		private bool TransProcessed;
		private TranStatus _TransactionStatus;
		private TranAutorisation _AuthStatus;
		private string _WholeMess;
		private string _message;
		private string _AuthoCode;
		private string SeqNumber;
		private string _ResponseFile ;
		private FileSystemWatcher FilWatcher;
		private ManualResetEvent SignalFileWaiter;
		private string _LookupDirectory;
		private Thread  FileLookupThread;
		/// <summary>
		/// Milliseconds the worker waits for a response file before reporting TimedOut, so 45000 is
		/// 45 seconds.
		/// </summary>
		private static int TimeOutPeriod=45000;
		private TransactionTypeStatusHandler  _StatusUpdated;
		public delegate bool TransactionTypeStatusHandler (int Status);
		public event TransactionTypeStatusHandler TransactionStatusUpdated
		{
			// Subscribers are called from the worker thread, not from the UI thread.
			add { lock(this) { _StatusUpdated  += value; } }
			remove { lock(this) { _StatusUpdated  -= value; } }

		} 
		
		/// <summary>
		/// Indexed by digit position of an AVS response: 0 primary result, 1 CV2, 2 postcode, 3
		/// house number, 4 authorising entity.
		/// </summary>
		private ArrayList AvsCodelist = new ArrayList();

		
		/// <summary>
		/// Initialise the non processing codes for the AVS component
		/// if AvsResult1 is 2 then authorisation code would be present otherwise not
		/// </summary>
		/// 

		 
		private void InitAVSCodes()
		{
			//Primary Result code
			 
			AvsCodelist.Add ( new Hashtable (6) );
			((Hashtable) AvsCodelist[0]).Add( 0,"Transaction Completed");
			((Hashtable) AvsCodelist[0]).Add( 2,"Transaction Reffered");
			((Hashtable) AvsCodelist[0]).Add( 5,"Transaction Declined");
			((Hashtable) AvsCodelist[0]).Add( 6,"Transaction Authorised");
			((Hashtable) AvsCodelist[0]).Add( 7,"Transaction Reversed");
			((Hashtable) AvsCodelist[0]).Add( 100,"Transaction processing online");
			

			//CV2 result
			AvsCodelist.Add(new Hashtable(6));
			((Hashtable) AvsCodelist[1]).Add(0,"CV2 matched");
			((Hashtable) AvsCodelist[1]).Add(1,"CV2 Not checked");
			((Hashtable) AvsCodelist[1]).Add(3,"CV2 Not supported by the acquirer");
			((Hashtable) AvsCodelist[1]).Add(4,"CV2 Not matched");
			((Hashtable) AvsCodelist[1]).Add(5,"CV2 Add On not enabled. Check with administrator");
			((Hashtable) AvsCodelist[1]).Add(2,"CV2 invalid Result");

			//PostCode
			 
			AvsCodelist.Add(new Hashtable(6));
			((Hashtable) AvsCodelist[2]).Add(0,"Postcode matched");
			((Hashtable) AvsCodelist[2]).Add(1,"Postcode not checked");
			((Hashtable) AvsCodelist[2]).Add(2,"Postcode partially matched");
			((Hashtable) AvsCodelist[2]).Add(3,"Postcode Not supported by the acquirer");
			((Hashtable) AvsCodelist[2]).Add(4,"Postcode not matched");
			((Hashtable) AvsCodelist[2]).Add(5,"Post code error AVS Add On not enabled. Check with administrator");

			//House Number
			AvsCodelist.Add(new Hashtable(6));
			((Hashtable) AvsCodelist[3]).Add(0,"House number matched");
			((Hashtable) AvsCodelist[3]).Add(1,"House number not checked");
			((Hashtable) AvsCodelist[3]).Add(2,"House number partially matched");
			((Hashtable) AvsCodelist[3]).Add(3,"House number Not supported by the acquirer");
			((Hashtable) AvsCodelist[3]).Add(4,"House number not matched");
			((Hashtable) AvsCodelist[3]).Add(5,"House number error AVS Add On not enabled. Check with administrator");
			
			//Authorisation Code
			AvsCodelist.Add(new Hashtable(6));
			((Hashtable) AvsCodelist[4]).Add(0,"Authorising Entity: Unknown");
			((Hashtable) AvsCodelist[4]).Add(1,"Authorising Entity: Merchant");
			((Hashtable) AvsCodelist[4]).Add(2,"Authorising Entity: Acquirer");
			((Hashtable) AvsCodelist[4]).Add(4,"Authorising Entity: Card scheme");
			((Hashtable) AvsCodelist[4]).Add(8,"Authorising Entity: Issuer");
	
		}
         byte[]  m_byBuff=new byte[500];

		/// <summary>
		/// Holds the last response split on commas; ProcessMessage only interprets it when it has
		/// exactly 17 fields.
		/// </summary>
		private string[] RecFields = null;

		/// <summary>
		/// This method is called when the server needs abort the transaction and
		/// closing the applicatio
		/// </summary>
		public void CloseServer()
		{
			// Ready for thread to exit
			
			if(FileLookupThread.ThreadState==ThreadState.Suspended)
			{
				// The flag has to be set before Resume, because the resumed loop checks it once
				// the current pass ends and then exits.
				_IsThreadreadyToclose=true;
				FileLookupThread.Resume();
			}
			// A running thread is not woken here; it stops only after its current wait or read
			// completes.
			if ((FileLookupThread.ThreadState & ThreadState.Suspended)==0)
				_IsThreadreadyToclose=true;
		}
		
		
		/// <summary>
		/// Method is to initialise the parameter of the comm server
		/// </summary>
		/// <param name="LookupDirectory">name of the processing direcotry</param>
		/// <param name="Parent">parent control</param>
		private  void InitComServer(string LookupDirectory,Control Parent)
		{
			//Initialise 
			InitAVSCodes();
			 
			_parentWin = Parent;
			// Starts true so the worker loop does not spin before the first payment clears it.
			_IsThreadreadyToclose=true;
			// True means no transaction is in flight; ProcessPayment and ProcessOfflinePayment
			// return early while it is false.
			TransProcessed= true ;
			_LookupDirectory=LookupDirectory;
			// The directory is static on BasePaymentMess, so every CommServer instance shares the
			// file location.
			BasePaymentMess.ProcessingDirectory=LookupDirectory;
			_RefPhonenumber="";
			_WholeMess="";
			_AuthStatus=TranAutorisation.AbortTransaction;
			_TransactionStatus=TranStatus.SystemError;
			
			// Instance all objects
			//Fil waczer to detect the creation of new file
			FilWatcher= new FileSystemWatcher();
			// waits for the creation of response files
			SignalFileWaiter= new ManualResetEvent(false);
			
			//File thread to enable the reading of file
			FileLookupThread= new Thread(new ThreadStart(WaitForResponse));
			FileLookupThread.Name="FileProcessingThread";
		}

		public CommServer(string  LookupDirectory)
		{
			// With a null parent the message boxes in HandleStatus have no owner window.
			InitComServer(LookupDirectory,null);
		}

		private FileStream fs =null;
		
		/// <summary>
		/// This is the method to process the respappmessageonse retrived from the file
		///into name values par so that it can be interprted to the external system;
		/// </summary>
		///     
		private void ProcessMessage()
		{
			RecFields=_WholeMess.Split(new char[] { ',' });
			_RefPhonenumber="";
			// Responses without exactly 17 fields end the transaction as SystemError.
			if(RecFields.Length==17)
			{
				
				System.Diagnostics.Trace.WriteLine("ProcessMessage: Flag in Message: " + RecFields[1]);
				// Flag "1" is a final result; flag "3" is an interim result that keeps the watcher
				// armed for another file.
				if(RecFields[1]=="1")
				{
					
					int AvsState=0;
					AvsState=System.Convert.ToInt32(RecFields[0]);
					// Field 0 can be a plain primary code or a five-digit AVS code, for example
					// "60000". Values of 100 or more are split digit by digit, and the first digit
					// becomes the primary code.
					if(AvsState>=100)
					{
						//AVS Responses
						try
						{
							AvsState=ParseAVSCode(RecFields[0]);							
						}
						catch(Exception Ex)
						{
							// On a parse failure the status event fires with SystemError, but
							// AvsState still holds the whole number, so the switch below falls to
							// ErrorInTran and fires a second event.
							_TransactionStatus = TranStatus.SystemError;
							_message=Ex.Message;

							System.Diagnostics.Trace.WriteLine("ProcessMessage: AVS Error: " + _TransactionStatus.ToString());
							UpdateTransactionStatus();
						}
					}
					else
						AvsState=System.Convert.ToInt32(RecFields[0]);

					//Regular Responses
					switch (AvsState)
					{
						
						// Authorised and Referred leave TransProcessed false until the caller
						// confirms through TransactionAuthorisation or AuthorisationStatus.
						case 6:
							_TransactionStatus=TranStatus.Authorised;
							break;
						case 7:
							_TransactionStatus=TranStatus.Reversed;
							TransProcessed=true;
							break;
						case 0:
							_TransactionStatus = TranStatus.Completed;
							TransProcessed=true;
							break;
						case 5:
							_TransactionStatus=TranStatus.Declined;
							// Reset to true again by UpdateTransactionStatus after the reject
							// confirmation is written.
							TransProcessed=false;
							break;
						case 2:
							_TransactionStatus=TranStatus.Referred;
							// Field 15 carries the referral phone number only for referred
							// transactions.
							_RefPhonenumber=RecFields[15];
							break;
						default :
							_TransactionStatus=TranStatus.ErrorInTran;
							TransProcessed=true;
							break;
					}

					System.Diagnostics.Trace.WriteLine("ProcessMessage: FLag Status: " + _TransactionStatus.ToString());

					// Field indexes 4 to 16 are fixed by the 17-field response layout checked
					// above.
					_CardType=RecFields[11];
					_AuthoCode =RecFields[14];
					SeqNumber =RecFields[13];
					_message=RecFields[16];
					 
					_cardNumber = RecFields[4];
					_expiry = RecFields[5];
					_MerchantNumber = RecFields[9];
					_issueDate= RecFields[7];
					_TerminalId=RecFields[10];
					_IssueNumber=RecFields[6];

					System.Diagnostics.Trace.WriteLine("ProcessMessage , Response mess: " + _message  +
						"Schema : " + _CardType + " AuthoCode: " + _AuthoCode);

					// Update status of transaction through delegate method to external system
					UpdateTransactionStatus();

				}
				else if (RecFields[1]=="3")
				{
					_TransactionStatus=TranStatus.Processing;

					System.Diagnostics.Trace.WriteLine("ProcessMessage: FLag Status: " + _TransactionStatus.ToString());
					
					UpdateTransactionStatus();
					// wait for next message
					FilWatcher.EnableRaisingEvents= true;
				}
 
			}	
			else
			{
				_TransactionStatus=TranStatus.SystemError;
				TransProcessed=true;
				UpdateTransactionStatus();
			}
		}
			
		public string AVSMessage
		{
			get {return _AVSMessage;}
		}
		
		public string CardType
		{
			get {return _CardType;}
		}
		


		/// <summary>
		/// initilaise the status be ore processing 
		/// new transaction message
		/// </summary>

		private void ClearStatus()
		{
			_RefPhonenumber="";
			_AuthoCode="";
			SeqNumber="";
			_message="";
		}
		
		public string AuthorisationCode
		{
			get{ return _AuthoCode ;}
			set { _AuthoCode =value;}
		}

		public string EftSequenceNumber
		{
			get{ return SeqNumber ;}
		}
		
		public string CardNumber
		{
			get{ return _cardNumber ;}
		}

		public string ExpiryDate
		{
			get { return _expiry ;}
		}

		public string MerchantNumber
		{
			get { return _MerchantNumber;}
		}

		public string CardIssueDate
		{
			get {return _issueDate;}
		}

		public string TerminalId
		{
			get{return _TerminalId;}
		}

		public string IssueNumber
		{
			get {return _IssueNumber;}
		}

		public string FileSeqNumber
		{
			// Only the shared BasePaymentMess value is set, so the getter keeps returning the
			// private field, which stays null.
			set{BasePaymentMess.FileSeqNumber =value;}
			get{ return _FileSeqNumber;}
		}
		public string MerchantId
		{
			get {return _MerchantId;}
			set{
				   _MerchantId=value;
                   // Also stored statically so every message built afterwards carries this
                   // merchant number in its second field.
                   BasePaymentMess.MerchantNumber =value;
				}
		}
		public string RefferelPhoneNumber
		{
			get {return _RefPhonenumber;}
		}
		// Named CurrentStatus: the name TransactionStatus is the nested enum below.
		public TranStatus CurrentStatus
		{
			get {return _TransactionStatus;}
		}

		/// <summary>
		/// TranStatus and TranAutorisation under the names 036's card-present payment form uses.
		/// </summary>
		public enum TransactionStatus
		{
			Complete = TranStatus.Authorised,
			CommitRequired = TranStatus.Completed,
			MessageFromDevice = TranStatus.Reversed,
			AuthoriseReferralRequired = TranStatus.Referred,
			Refused = TranStatus.Declined,
			DeviceRequestTimedOut = TranStatus.TimedOut,
			HostError = TranStatus.SystemError
		}

		public enum TransactionAuthorisationStatus
		{
			Authorised = TranAutorisation.CompleteTransaction,
			Refused = TranAutorisation.SignNotMatched
		}
		public string  TransactionMessage
		{
			get { return _message;}
		}

		public string WholeMess
		{
			get { return _WholeMess;}
		}
		

		/// <summary>
		/// Update the sttaus through delegate function
		/// </summary>
		private void UpdateTransactionStatus()
		{
			if(_StatusUpdated != null) _StatusUpdated((int) _TransactionStatus);
			if(_TransactionStatus == TranStatus.Declined)
			{
				// A decline is rejected back to the controller automatically, without the caller
				// acting on it.
				SendMessage(new ConfirmationMessage(false,_AuthoCode,SeqNumber));
				TransProcessed=true;
			}
		}

		/// <summary>
		/// Method to save the message to the file
		/// </summary>
		/// <param name="mess">Passed message to save to a file</param>
		private void SendMessage(BasePaymentMess mess)
		{
			try
			{
				// Any earlier response file with this sequence number is removed before the
				// request is written, so a stale result cannot trigger the watcher.
				File.Delete(BasePaymentMess.OutPutFileName); 
				mess.CreateFile();				
			}
			catch (System.Exception)
			{
				// Write failures are swallowed; the caller learns of them only through a timeout.
			}
		}

		/// <summary>
		/// Test Method
		/// </summary>
		 
		public void sendSuccessTestMessage()
		{
			ProcessPayment(23.3M,";4929123123123=041210100000?0",0);
		}

		/// <summary>
		/// Test Method
		/// </summary>
		public void sendRefferedTestMessage()
		{
			ProcessPayment(23.02M,";4929123123123=041210100000?0",0);
		}

		/// <summary>
		/// Test Method
		/// </summary>
		public void sendInvalidTestMessage()
		{
			ProcessPayment(23.05M,";4929123123123=041210100000?0",0);
		}

		/// <summary>
		/// This method has to parse the response messages from the AVs  component 
		/// return the status from the response message;
		/// </summary>
		/// <param name="AVSResp">Response Message from the AVS component</param>
		/// <returns>Primary status of the transaction according to the response code</returns>

		private int  ParseAVSCode(string AVSResp)
		{
			int AVSPrimCode=-1;
			
			int intAVSMessValue = -1;
			_AVSMessage="";

			
			//Value of prim result code
			for (int i=0;i< 5;i++)
			{
				// Each of the first five characters must be a digit found in the matching
				// AvsCodelist table. A shorter string throws IndexOutOfRangeException, and an
				// unknown digit throws the parse error.
				intAVSMessValue= System.Convert.ToInt32(System.Convert.ToString(AVSResp[i])) ;

				if(i==0) AVSPrimCode=intAVSMessValue;
				// Builds one line of text per digit, for example "60000" gives the Authorised, CV2
				// matched, postcode matched, house number matched and unknown-entity lines.
				if(((Hashtable) AvsCodelist[i]).Contains(intAVSMessValue)) 
					_AVSMessage = string.Format("{0} {1}\r\n",_AVSMessage,((Hashtable )AvsCodelist[i])[intAVSMessValue]);
				else
					throw new Exception("Failed to parse AVS response message");
			}

			return AVSPrimCode;
			
		}
		public TranAutorisation TransactionAuthorisation{
			set{
			
				            _AuthStatus =value;
							// A confirmation file is written only while the result is Authorised
							// or Referred; any other status just stores the value.
							if( (_TransactionStatus == TranStatus.Authorised)
								|| (_TransactionStatus == TranStatus.Referred ))
							{
								switch(_AuthStatus)
								{
									case TranAutorisation.CompleteTransaction :
										SendMessage(new ConfirmationMessage(true,_AuthoCode,SeqNumber));
										break;
									case TranAutorisation.SignNotMatched :
										SendMessage(new ConfirmationMessage(false,_AuthoCode,SeqNumber));
										break;
									case TranAutorisation.AbortTransaction :
										SendMessage(new ConfirmationMessage(false,_AuthoCode,SeqNumber));
										break;
									default:
										break;
								}
							}
				}
		}

		/// <summary>
		/// This method  has to get the authirisation status from external system
		/// and process the transaction based on the status
		/// </summary>
		public int  AuthorisationStatus
		{
			set
			{
				// Integer form of TransactionAuthorisation: 0 confirms, 1 and 2 reject, and other
				// values do nothing.
				if( (_TransactionStatus == TranStatus.Authorised)
					|| (_TransactionStatus == TranStatus.Referred ))
				{
					switch(value)
					{
						case 0 :
							SendMessage(new ConfirmationMessage(true,_AuthoCode,SeqNumber));
							break;
						case 1 :
							SendMessage(new ConfirmationMessage(false,_AuthoCode,SeqNumber));
							break;
						case 2 :
							SendMessage(new ConfirmationMessage(false,_AuthoCode,SeqNumber));
							break;
						default:
							break;
					}
				}
			}
		}
		

		/// <summary>
		/// this method will handle the status and give opertunity to accept the signature
		/// and close the tranaction
		/// </summary>
		/// <param name="Status"></param>
		/// <returns></returns>
		private bool HandleStatus(TranStatus Status)
		{
			// Yes on the signature check confirms; No or Cancel rejects the transaction.
			if( Status == TranStatus.Authorised)
				if (MessageBox.Show(this._parentWin,"Transaction authorised. Check signature. Does signature matched","Authrisation",
						MessageBoxButtons.YesNoCancel)== DialogResult.Yes ) 
				{
					TransactionAuthorisation = TranAutorisation.CompleteTransaction;
					return true;
				}
				else
				{
					TransactionAuthorisation = TranAutorisation.SignNotMatched;
					return false;
				}
			else
				if(Status== TranStatus.Reversed) 
					MessageBox.Show(this._parentWin,"Transaction sucessfully reveresed","Authrisation");
			// This check runs even when the reversed branch above has already shown its message.
			if( Status== TranStatus.Referred)
				if (MessageBox.Show(this._parentWin,
						string.Format("Transaction refferred,please call at {0} phone number for authorisation. ",RefferelPhoneNumber),
						"Referred",MessageBoxButtons.YesNo)== DialogResult.Yes ) 
				{
					TransactionAuthorisation = TranAutorisation.CompleteTransaction;
					return true;
				}
				else
				{
					TransactionAuthorisation = TranAutorisation.AbortTransaction;
					return false;
				}
			else
				if( Status== TranStatus.Declined)
				{
					MessageBox.Show(this._parentWin,"Transaction declined. Reason: "+ _message  ,"Authrisation");
					return true;
					
				}
			else
				if( Status== TranStatus.SystemError)
				{
					MessageBox.Show(this._parentWin,"Transaction failed. Please try again. System Error: "+ _message ,"Authrisation");
					return true;
					
				}
			else
				if( Status== TranStatus.Completed)
			{
				MessageBox.Show(this._parentWin,"Transaction completed successfully. ","Transaction Message");
				return true;
				
			}
			else
				if( Status == TranStatus.TimedOut)
			{
				MessageBox.Show(this._parentWin, "Transaction Time Out , please try again later","Authrisation");
				return true;
			}
			else
				return true;
		}
		/// <summary>
		/// This method is used to prepare the sales message from the swiped card
		/// </summary>
		/// <param name="Value">Amount of transaction</param>
		/// <param name="Track2">Track 2 data of the swiped card</param>
		/// <param name="TransReason">Transaction type either 0 or 1. Type 0 normal.</param>
		public void ProcessPayment(decimal Value, string Track2 , int TransReason)
		{
			// A second request while one is pending is silently ignored.
			if(TransProcessed==false) return;

			// Let the worker finish parking itself after the previous result before it is resumed.
			while(FileLookupThread.ThreadState!=ThreadState.Unstarted
				&& (FileLookupThread.ThreadState & (ThreadState.Suspended|ThreadState.Stopped))==0)
				Thread.Sleep(1);

			TransactionMessage mess = new TransactionMessage(TransReason,
				Track2,	Value);

			// wait for response 
			FilWatcher.Path=_LookupDirectory;
			FilWatcher.NotifyFilter=NotifyFilters.FileName;
			FilWatcher.Filter= BasePaymentMess.ResponseFileName;
			// The handler is taken off before it is added, so one file raises OnFileCreated once:
			// a second Set after the worker's Reset would wake it again for a file already read.
			FilWatcher.Created-=new FileSystemEventHandler(OnFileCreated);
			FilWatcher.Created+=new FileSystemEventHandler(OnFileCreated);
			FilWatcher.EnableRaisingEvents= true;

			// Cleared only once the watcher is set up, so a bad lookup directory leaves later
			// payments possible.
			TransProcessed=false;
			
			// The watcher is armed before the request is written so that a fast response is not
			// missed.
			this.SendMessage(mess);

			ReadingFile = false;

			_IsThreadreadyToclose=false;

			// After the first payment the thread is parked by Suspend, so later payments Resume
			// it.
			if(FileLookupThread.ThreadState==ThreadState.Unstarted)
				FileLookupThread.Start();
			else
				FileLookupThread.Resume();
			
		}

		/// <summary>
		/// This methid will initate the process transaction based on the 
		/// parameter passed
		/// if he card is not swiped but key in type 10 the type factor will be Null
		/// CardProperty should take indiector 
		/// 9-- Card not swiped
		/// 0-- Card swiped
		/// 
		/// for indulgence track 2 and track1 will be null
		/// </summary>
		/// <param name="TransType">Transaction type - Indulgence</param>
		/// <param name="Value">Monetary value</param>
		/// <param name="CardNumber">Card Number</param>
		/// <param name="expityDate">Expiry Date</param>
		/// <param name="startdate">Start Date</param>
		/// <param name="Issuenumber">IssueNumber</param>
		public void ProcessKeyInTransaction(int TransType, decimal Value, string CardNumber, string expityDate, 
			string startdate, string Issuenumber)
		{
			ProcessOfflinePayment(TransType,Value,CardNumber,expityDate, startdate,Issuenumber,"","","");
		}
		

		/// <summary>
		/// This method is used for key in sales
		/// means off line cna refer to payment using telephone order
		/// </summary>
		/// <param name="Value">monetary vale of transction</param>
		/// <param name="CardNumber">card number</param>
		/// <param name="expityDate">expirydate of the card</param>
		/// <param name="startdate">Start date</param>
		/// <param name="Issuenumber">issue number on the card</param>
		/// <param name="CV2">CV2 Number. 3 digits number at the back</param>
		/// <param name="HouseNameAdd">house number / House name</param>
		/// <param name="postcode">post code</param>
		public void ProcessOfflinePayment(int TransType, decimal Value, string CardNumber, string expityDate, 
			string startdate, string Issuenumber,string CV2,string HouseNameAdd,string postcode)
		{


			try
			{
				if(TransProcessed==false) return;

				TransProcessed=false;

				// "0008" is passed as the modifier for every keyed-in transaction.
				TransactionMessage mess = new TransactionMessage(TransType,"0008",CardNumber,Value,expityDate,
					startdate,Issuenumber,CV2,HouseNameAdd,postcode);

				// wait for response 
				FilWatcher.Path=_LookupDirectory;
				FilWatcher.Filter= BasePaymentMess.ResponseFileName;
				FilWatcher.Created-=new FileSystemEventHandler(OnFileCreated);
				FilWatcher.Created+=new FileSystemEventHandler(OnFileCreated);
				FilWatcher.EnableRaisingEvents= true;
				this.SendMessage(mess);

				ReadingFile = false;

				_IsThreadreadyToclose=false;

				if(FileLookupThread.ThreadState==ThreadState.Unstarted)
					FileLookupThread.Start();
				else
					FileLookupThread.Resume();
			}
			catch(Exception Ex)
			{
				_message="Error occured in the system. Can not process the transaction at this time. Please try again. Error: " + Ex.Message;
				_TransactionStatus=TranStatus.SystemError;
				TransProcessed=true;
				UpdateTransactionStatus();
			}
			
		}

		bool ReadingFile = false;
		
		/// <summary>
		/// This method is called to read and parse the response messages
		/// </summary>
 
		private void ReadResponse()
		{
			System.Diagnostics.Trace.WriteLine("ReadResponse: Entered Received Message: ");

			// Reset before reading so that only a new file creation wakes the worker again.
			SignalFileWaiter.Reset();

			// Opened with ReadWrite sharing because the controller may still hold the file; an
			// IOException here is retried once in WaitForResponse.
			fs=File.Open(_ResponseFile,FileMode.Open, FileAccess.Read,FileShare.ReadWrite);
			ReadingFile = true;
			
			using(StreamReader sr = new StreamReader(fs))
			{
				// Only the first line of the response file is used.
				_WholeMess= sr.ReadLine();

				System.Diagnostics.Trace.WriteLine("ReadResponse: Received Message of length: " + (_WholeMess == null ? 0 : _WholeMess.Length));


				fs.Close();

				try
				{
					// Deleting the file lets the same response name be created and detected again.
					File.Delete(_ResponseFile);
				}
				catch(IOException Ex)
				{
					System.Diagnostics.Trace.WriteLine("ReadResponse: Failed to deleted file. Error: " + Ex.Message);
				}

				// Now enable watcher to monitor next response messages

				FilWatcher.EnableRaisingEvents= true;

				// process the message;

				ProcessMessage();

				ReadingFile = false;
				
				
			}
			

		}

		/// <summary>
		/// Method called by the thread to wait for response from the controller
		/// </summary>
		private void WaitForResponse()
		{
			
			while(!_IsThreadreadyToclose)
			{
				try
				{
					System.Diagnostics.Trace.WriteLine("Begining of thread");
					System.Diagnostics.Trace.WriteLine("Waiting for response");

					// The false argument means the wait does not exit the synchronisation context
					// before waiting.
					if(SignalFileWaiter.WaitOne(TimeOutPeriod,false))
					{
						// Process every thing ;
						if(!ReadingFile)
							ReadResponse();
					}
					else
					{
						// A timeout sets TransProcessed right after reporting, so the thread is
						// suspended below.
						_TransactionStatus=TranStatus.TimedOut;
						UpdateTransactionStatus();

						// Time out reset the flag and return
						TransProcessed=true;
					}
					// After a final result the thread parks itself until the next payment resumes
					// it; an interim result keeps it waiting.
					if(TransProcessed && !_IsThreadreadyToclose)
					{
						// Wait form new message
						FileLookupThread.Suspend();
						System.Diagnostics.Trace.WriteLine("Thred Suspendede");
					}
				}
				catch(IOException Ex)
				{
					try
					{
						
						if(fs !=null) fs.Close();
						// The read is retried once immediately, because the controller may still
						// have been writing the file.
						ReadResponse();

						System.Diagnostics.Trace.WriteLine("WaitForResponse:IOEXCEPTION: " + Ex.Message);
					}
					catch(IOException Ex1)
					{
						System.Diagnostics.Trace.WriteLine("WaitForResponse:IOEXCEPTION:IOEXCEPTION: Failed retry as weel "
							+ Ex1.Message);

						_TransactionStatus=TranStatus.SystemError;
						UpdateTransactionStatus();

					}
				}
				catch(Exception)
				{
					// Other errors are dropped and the loop waits again.
					 if(fs !=null) fs.Close();
				}
				finally
				{
					 
				}

			}
		}

		/// <summary>
		/// call back method on the creation of the response file
		/// </summary>
		/// <param name="source"></param>
		/// <param name="e"></param>
		private void OnFileCreated(Object source, FileSystemEventArgs e)
		{
			// Signal the waiter

			System.Diagnostics.Trace.WriteLine("OnFileCreated: New response file fOund");
			
			// The path is shared with the worker thread without a lock; a later file overwrites it
			// before it is read.
			_ResponseFile = e.FullPath;
  
			SignalFileWaiter.Set();
		}

	}
}
