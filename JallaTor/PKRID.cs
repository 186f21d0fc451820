namespace JallaTor
{
    /// <summary>
    /// Registered application provider identifiers of the CA public keys (CAPK.RID).
    /// </summary>
    public enum PKRID
    {
        A000000003
    }
}
