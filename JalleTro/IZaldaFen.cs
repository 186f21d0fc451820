/*
 * Declares one member that takes a session key as bytes and returns a bool.
 */
namespace JalleTro
{
    public interface IZaldaFen
    {
        bool SetSessionKey(byte[] key);
    }
}
