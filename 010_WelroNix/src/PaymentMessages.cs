using System.IO;

namespace WelroNix
{
	/// <summary>
	/// This is the base class for all sub class related to the payment messages
	/// </summary>

 

	public  class BasePaymentMess
	{
		/// <summary>
		/// The fields below are static, so every message and every CommServer share one merchant,
		/// directory, sequence number and extension.
		/// </summary>
		protected static string _MerchantId;
		
		protected static string _FileExt =".in";
		protected static string _Directory = ".in";
		protected static string _FileSeqNumber ="0001";
		
		protected  string[] Fields =null;

		public BasePaymentMess ()
		{
			Fields=null;
			_FileExt=".in";
		}

		public static string MerchantNumber
		{
			get { return _MerchantId;}
			set {_MerchantId=value;}
		}

		public static string FileSeqNumber
		{
			get { return _FileSeqNumber;}
			set {_FileSeqNumber=value;}
		}

		public static string ProcessingDirectory
		{
			get { return _Directory;}
			set {_Directory=value;}
		}

		public static string OutPutFileName
		{
			// A response path, for example directory "C:\eft" with sequence "0001" gives
			// "C:\eft\T0000001.out".
			get { return string.Format("{1}\\T000{0}.out",_FileSeqNumber,_Directory);}

		}

		public static string ResponseFileName
		{
			// The name without the directory, used as the watcher filter.
			get { return string.Format("T000{0}.out",_FileSeqNumber);}
		}

		public static string FileName
		{
			// A request path, with the extension set by whichever message was constructed last,
			// ".in" or ".cnf".
			get { return string.Format("{2}\\T000{0}{1}",_FileSeqNumber,_FileExt,_Directory);}
		}

		private string FormMethod()
		{
			string MessageToSend ="";
			
			 foreach(string s in Fields)
				 MessageToSend = string.Format("{0}{1},",MessageToSend,s);
			
			// Drops the trailing comma; an empty Fields array would make the Substring length
			// negative.
			return MessageToSend.Substring(0,MessageToSend.Length-1);
		}

		public string Message
		{
			get{return this.FormMethod() ;}
		}
		
		/// <summary>
		/// method to save the message to the file
		/// </summary>
		/// <returns>true if successfull other wise false;</returns>
		
		public bool CreateFile()
		{
			bool CretedFile =false;
			FileStream fs = null;
			try
			{

				fs = new FileStream(FileName,FileMode.Create , 
					FileAccess.Write,FileShare.Read);
			
				using (StreamWriter sw= new StreamWriter(fs))
				{
					System.Diagnostics.Trace.WriteLine("CreateFile: Sent Message to file: " + FileName);

					// Add some text to the file.
					sw.WriteLine(this.Message);  
					sw.Close();

					CretedFile= true;
				}
			}
			catch(IOException e)
			{
				// Rethrown with the original exception kept as the inner exception; SendMessage
				// catches it.
				throw new IOException(e.Message,e);
			}
			finally
			{
				if(fs!=null) fs.Close();
			}
			return CretedFile;
		}
	}


	public class TransactionMessage : BasePaymentMess
	{
		
		private string GetTransactioType(int type)
		{
			// Any type other than 0 is sent as "02".
			if(type==0) return "01";
			else return "02";
		}
		public TransactionMessage (int TransType , string Track2 , decimal Amount)
		{	
			_FileExt=".in";

			// Swipe layout: the Track2 data goes in field 6 and the amount in field 11, using the
			// invariant culture's decimal point.
			this.Fields = new string[]{ "T",
										  _MerchantId,
										  GetTransactioType(TransType),
										  "0000",""
										  ,Track2 , "","","","",
										  Amount.ToString(System.Globalization.CultureInfo.InvariantCulture),
										  "", "","","","",
										  "","","","","","",""};
		}

		public TransactionMessage (int TransType, string Modifier, 
			string CardNumber, decimal Amount, string expityDate, 
			string startdate,string Issuenumber,string CV2)
		{
			

			_FileExt=".in";

			this.Fields = new string[]{ "T",_MerchantId,GetTransactioType(TransType),Modifier,"",
											CardNumber,CV2,expityDate,Issuenumber, startdate,
										    Amount.ToString(System.Globalization.CultureInfo.InvariantCulture),
											"","","","","","","","","","","",""};

		}
		
		/// <summary>
		/// This is to process the offline transaction with house number or postal code
		/// </summary>
		/// <param name="TransType">transaction type</param>
		/// <param name="Modifier">reason of transaction 
		///  0000 - Normal
		///  0001 - Authorise Card Not Present
		///  0002 - Online 
		///  0008 - Authorise
		///  0009 - Authorise Card Not Present
		/// </param>
		/// <param name="CardNumber"></param>
		/// <param name="Amount"></param>
		/// <param name="expityDate"></param>
		/// <param name="startdate"></param>
		/// <param name="Issuenumber"></param>
		/// <param name="CV2"></param>
		/// <param name="HouseNameAdd"></param>
		/// <param name="postcode"></param>
		public TransactionMessage (int TransType,string Modifier, string CardNumber, decimal Amount, string expityDate, 
			string startdate,string Issuenumber,string CV2,string HouseNameAdd,string postcode)
		{
			// House and postcode are joined with a semicolon into one field, so a comma in either
			// would shift every later field.
			string AVSString = string.Format("{0};{1}",HouseNameAdd,postcode);

			_FileExt=".in";

			this.Fields = new string[]{ "T",_MerchantId,GetTransactioType(TransType),Modifier,"",
											CardNumber,CV2,expityDate,Issuenumber, startdate,
										     Amount.ToString(System.Globalization.CultureInfo.InvariantCulture),
											"","","","","","",AVSString,"","","","","",""};
		}

	}

	public class ConfirmationMessage : BasePaymentMess
	{
		public ConfirmationMessage( bool ConfirmOrReject , string AuthCode , string SeqNumberEFt)
		{
			_FileExt=".cnf";

			string Status="" ;
			if(ConfirmOrReject)
				Status="1";
			else
				Status="2";

			// Status "1" confirms and "2" rejects; the trailing empty field leaves a final comma
			// in the written line.
			this.Fields= new string[]{Status,
									  AuthCode,
									  SeqNumberEFt,""
									 };
		}
		
	}
}
