namespace JalleTro
{
    public enum DES_Type
    {
        /// <summary>
        /// Values give the count of DES passes: one for single, three for triple.
        /// </summary>
        SINGLE_DES = 1,
        TRIPLE_DES = 3,
    }

    /// <summary>
    /// Supported DES operation
    /// </summary>
    public enum DES_Operation
    {
        Encrypt,
        Decrypt,
    }
}
