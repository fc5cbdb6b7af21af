/*
 * Defines four small argument classes, each storing the values passed to its constructor in
 * public, writable fields, plus four delegate types that pair a sender object with one of these
 * classes. None of the classes derive from EventArgs or check their input, so a handler sees
 * exactly what the raiser passed.
 */
namespace AxMSRLib 
{
    using System.Drawing.Design;
    using System.Windows.Forms;
    
    
    public class _DMSREvents_StatusUpdateEventEvent {
        
        public int status;
        
        /// <summary>
        /// Keeps the single status code as given; zero and negative values are stored unchanged.
        /// </summary>
        public _DMSREvents_StatusUpdateEventEvent(int status) {
            this.status = status;
        }
    }  
    
    public class _DMSREvents_ErrorEventEvent {
        
        public int resultCode;
        
        public int resultCodeExtended;
        
        public int errorLocus;
        
        public int pErrorResponse;
        
        /// <summary>
        /// Copies the four integers in parameter order, so callers must pass them in that order.
        /// </summary>
        public _DMSREvents_ErrorEventEvent(int resultCode, int resultCodeExtended, int errorLocus, int pErrorResponse) {
            this.resultCode = resultCode;
            this.resultCodeExtended = resultCodeExtended;
            this.errorLocus = errorLocus;
            this.pErrorResponse = pErrorResponse;
        }
    }
    
    public class _DMSREvents_DirectIOEventEvent {
        
        public int eventNumber;
        
        public int pData;
        
        public string pString;
        
        /// <summary>
        /// The string is stored as passed, so it may be null.
        /// </summary>
        public _DMSREvents_DirectIOEventEvent(int eventNumber, int pData, string pString) {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }

    public class _DMSREvents_DataEventEvent {
        
        public int status;
        
        public _DMSREvents_DataEventEvent(int status) {
            this.status = status;
        }
    }


    /// <summary>
    /// Each delegate takes the sender and the argument class whose name it shares.
    /// </summary>
    public delegate void _DMSREvents_DataEventEventHandler(object sender, _DMSREvents_DataEventEvent e);

    public delegate void _DMSREvents_DirectIOEventEventHandler(object sender, _DMSREvents_DirectIOEventEvent e);

    public delegate void _DMSREvents_ErrorEventEventHandler(object sender, _DMSREvents_ErrorEventEvent e);

    public delegate void _DMSREvents_StatusUpdateEventEventHandler(object sender, _DMSREvents_StatusUpdateEventEvent e);
}
