/*
 * Checks that AxScroll refuses a property read, a property write and a method call before its
 * control exists, each raising InvalidActiveXStateException.
 */
using System.Windows.Forms;
using AxSCROLLLib;
using Xunit;

public class AxScrollTests
{
    // Mono's InvalidActiveXStateException.ToString gives the kind of call and the member's name.
    [Fact]
    public void PropertiesAndMethodsThrowWhileTheControlIsNotLoaded()
    {
        using (var scroll = new AxScroll())
        {
            // The property read sits inside the lambda so that the getter runs under
            // Assert.Throws.
            Assert.Equal("PropertyGet:ScrollText", Assert.Throws<AxHost.InvalidActiveXStateException>(() => scroll.ScrollText).ToString());
            Assert.Equal("PropertySet:Speed", Assert.Throws<AxHost.InvalidActiveXStateException>(() => scroll.Speed = 3).ToString());
            Assert.Equal("Invoke:AddText", Assert.Throws<AxHost.InvalidActiveXStateException>(() => scroll.AddText("news")).ToString());
        }
    }
}
