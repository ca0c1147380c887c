using System.Collections.Generic;
using Microsoft.VisualBasic;
using VeldaNor;
using Xunit;

namespace Interop.VeldaNor.Tests
{
    /// <summary>
    /// The event plumbing of the interop: handlers added to a clsActiveRed reach the component's
    /// events through __clsActiveRed_EventProvider, one advised sink per added handler. The
    /// component is made as the dialog makes it, by CreateObject; setting AutoRefreshDevice makes
    /// it raise PropertyChanged. None removes the last handler, which would release the connection
    /// point as a COM object.
    /// </summary>
    public class EventProviderTests
    {
        private readonly List<string> calls = new List<string>();
        private readonly clsActiveRed component = (clsActiveRed)Interaction.CreateObject("VeldaNor.clsActiveRed");

        private __clsActiveRed_PropertyChangedEventHandler Handler(string name)
        {
            return property => calls.Add(name + ":" + property);
        }

        [Fact]
        public void TwoHandlersOfOneEventAreBothCalled()
        {
            component.PropertyChanged += Handler("a");
            component.PropertyChanged += Handler("b");
            component.AutoRefreshDevice = false;
            Assert.Equal(new[] { "a:AutoRefreshDevice", "b:AutoRefreshDevice" }, calls);
        }

        [Fact]
        public void AHandlerAddedTwiceIsCalledTwice()
        {
            var a = Handler("a");
            component.PropertyChanged += a;
            component.PropertyChanged += a;
            component.AutoRefreshDevice = false;
            Assert.Equal(new[] { "a:AutoRefreshDevice", "a:AutoRefreshDevice" }, calls);
        }

        [Fact]
        public void RemovingOneHandlerLeavesTheOthersCalled()
        {
            var a = Handler("a");
            component.DeviceAvailableChanged += () => calls.Add("device");
            component.PropertyChanged += a;
            component.PropertyChanged += Handler("b");
            component.PropertyChanged += a;
            component.PropertyChanged -= a;
            component.AutoRefreshDevice = false;
            Assert.Equal(new[] { "b:AutoRefreshDevice", "a:AutoRefreshDevice" }, calls);
        }

        [Fact]
        public void RemovingAHandlerNeverAddedChangesNothing()
        {
            component.PropertyChanged -= Handler("a");
            component.PropertyChanged += Handler("b");
            component.PropertyChanged -= Handler("c");
            component.AutoRefreshDevice = false;
            Assert.Equal(new[] { "b:AutoRefreshDevice" }, calls);
        }
    }
}
