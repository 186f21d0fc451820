/*
 * Lists five DUKPT key variants, splitting request-or-bothways from response-only use.
 */
namespace JalleTro
{
    public enum DUKPT_KeyVariantType
    {
        PIN_ENCRYPTION,
        MAC_REQUEST_OR_BOTHWAYS,
        MAC_RESPONSE,
        DATA_ENCRYPTION_REQUEST_OR_BOTHWAYS,
        DATA_ENCRYPTION_RESPONSE,
    }
}
