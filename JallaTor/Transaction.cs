/*
 * Keeps the twenty-two string values of one transaction record, from its identifier and amount
 * through status, date and user name, as read-write properties over private fields. The single
 * constructor fills every field by position, and the setters can replace any value later. No
 * property parses, checks or converts what it holds. The only default applied anywhere is for a
 * null identifier.
 */
using System;

namespace JallaTor
{
    public class Transaction
    {
        /// <summary>
        /// After construction this is never null unless a caller later sets it to null through
        /// TransID, because the constructor turns a null identifier into "-1".
        /// </summary>
        private string transID;
        public string TransID
        {
            get { return transID; }
            set { transID = value; }
        }

        /// <summary>
        /// The amount is text exactly as supplied, so any number format, currency handling or
        /// parsing is left to the code that reads it.
        /// </summary>
        private string amount;
        public string Amount
        {
            get { return amount; }
            set { amount = value; }
        }

        private string authCode;
        public string AuthCode
        {
            get { return authCode; }
            set { authCode = value; }
        }

        private string avsResult;
        public string AvsResult
        {
            get { return avsResult; }
            set { avsResult = value; }
        }

        private string avsResultCode;
        public string AvsResultCode
        {
            get { return avsResultCode; }
            set { avsResultCode = value; }
        }

        private string batchId;
        public string BatchId
        {
            get { return batchId; }
            set { batchId = value; }
        }

        private string cardNum;
        public string CardNum
        {
            get { return cardNum; }
            set { cardNum = value; }
        }

        private string cardHolder;
        public string CardHolder
        {
            get { return cardHolder; }
            set { cardHolder = value; }
        }

        private string cvvResult;
        public string CvvResult
        {
            get { return cvvResult; }
            set { cvvResult = value; }
        }

        private string cvvResultCode;
        public string CvvResultCode
        {
            get { return cvvResultCode; }
            set { cvvResultCode = value; }
        }

        private string errorCode;
        public string ErrorCode
        {
            get { return errorCode; }
            set { errorCode = value; }
        }

        private string errorReason;
        public string ErrorReason
        {
            get { return errorReason; }
            set { errorReason = value; }
        }

        private string invoice;
        public string Invoice
        {
            get { return invoice; }
            set { invoice = value; }
        }

        private string orderId;
        public string OrderId
        {
            get { return orderId; }
            set { orderId = value; }
        }

        private string poNum;
        public string PoNum
        {
            get { return poNum; }
            set { poNum = value; }
        }

        private string status;
        public string Status
        {
            get { return status; }
            set { status = value; }
        }

        /// <summary>
        /// Like Amount, tax and tip below are plain text with no numeric check, so an empty or
        /// non-numeric value is stored as is.
        /// </summary>
        private string tax;
        public string Tax
        {
            get { return tax; }
            set { tax = value; }
        }

        private string tip;
        public string Tip
        {
            get { return tip; }
            set { tip = value; }
        }

        /// <summary>
        /// The date is text and is never parsed, so its format is whatever the caller passed in.
        /// </summary>
        private string transDate;
        public string TransDate
        {
            get { return transDate; }
            set { transDate = value; }
        }

        private string transDesc;
        public string TransDesc
        {
            get { return transDesc; }
            set { transDesc = value; }
        }

        private string txnType;
        public string TxnType
        {
            get { return txnType; }
            set { txnType = value; }
        }

        private string userName;
        public string UserName
        {
            get { return userName; }
            set { userName = value; }
        }

        /// <summary>
        /// Every parameter is a string and they are matched by position, so swapping two arguments,
        /// such as tax and tip, still compiles and silently stores each value in the other's field.
        /// </summary>
        public Transaction(String transId, string amount, string authCode, string avsResult, string avsResultCode, string batchId, string cardNum, string cardHolder, string cvvResult, string cvvResultCode, string errorCode, string errorReason, string invoice, string orderId, string poNum, string status, string tax, string tip, string transDate, string transDesc, string txnType, string userName)
        {
            // Only null is replaced: passing null stores "-1", while an empty string "" is kept as
            // "".
            this.transID = transId == null ? "-1" : transId;
            // From here on each value is stored unchanged, so null arguments leave those
            // properties null.
            this.amount = amount;
            this.authCode = authCode;
            this.avsResult = avsResult;
            this.avsResultCode = avsResultCode;
            this.batchId = batchId;
            this.cardNum = cardNum;
            this.cardHolder = cardHolder;
            this.cvvResult = cvvResult;
            this.cvvResultCode = cvvResultCode;
            this.errorCode = errorCode;
            this.errorReason = errorReason;
            this.invoice = invoice;
            this.orderId = orderId;
            this.poNum = poNum;
            this.status = status;
            this.tax = tax;
            this.tip = tip;
            this.transDate = transDate;
            this.transDesc = transDesc;
            this.txnType = txnType;
            this.userName = userName;
        }
    }
}
