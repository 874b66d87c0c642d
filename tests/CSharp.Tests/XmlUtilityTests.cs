using MivaDex;
using Xunit;

namespace CSharp.Tests
{
    public class XmlUtilityTests
    {
        [Fact]
        public void GetVersion_ReadsDatabaseNumber_OrNullWhenAbsent()
        {
            Assert.Equal(12, XmlUtility.GetVersion("<Version><database> 12 </database></Version>"));
            Assert.Null(XmlUtility.GetVersion("<Version/>"));
        }
    }
}
