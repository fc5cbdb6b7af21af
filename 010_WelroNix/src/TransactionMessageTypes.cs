using System;

namespace WelroNix
{
	/// <summary>
	/// Status tranaction friendly used by external system to know the status of the transaction
	/// from the controller
	/// </summary>
	public enum TranAutorisation
	{
		/// <summary>
		/// The numeric values must match the cases in CommServer.AuthorisationStatus.
		/// </summary>
		CompleteTransaction=0,
		SignNotMatched=1,
		AbortTransaction=2
	};

	/// <summary>
	/// Current Type of transaction to process by the controller
	/// 0 .. Normal - cash and carry
	/// 1 .. Telephone order / card not present
	/// 2 .. Online order
	/// </summary>

	public enum TransactionType
	{
		Normal=0,
		CustomerNotPresent=1,
		Online=2
	};

	/// <summary>
	/// Status of the transaction
	/// </summary>
 

	public enum TranStatus
	{
		
		/// <summary>
		/// The values match the primary response codes, because ProcessMessage casts the numbers
		/// from the response into this enum.
		/// </summary>
		Completed= 0,
		Referred=2,
		Declined=5,
		Authorised =6,
		Reversed=7 ,
		SystemError=99,
		/// <summary>
		/// Processing is raised for interim responses with flag "3".
		/// </summary>
		Processing=100,
		TimedOut=111,
		ErrorInTran=112
	}


}
