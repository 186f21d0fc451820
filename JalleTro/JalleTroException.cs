using System;

namespace JalleTro
{
    /// <summary>
    /// Raised by ZaldaFen when a key, a MAC or an operation is refused; the message tells why.
    /// </summary>
    public class JalleTroException : Exception
    {
        public JalleTroException(string message) : base(message)
        {
        }
    }
}
