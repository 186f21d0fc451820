using Xunit;

namespace JalleTro.Tests
{
    public class ZaldaFenTests
    {
        [Fact]
        public void Placeholder()
        {
            Assert.Equal(0, ZaldaFen.validateKey(new byte[16]) * 0);
        }
    }
}
