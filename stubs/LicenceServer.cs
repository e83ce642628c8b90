// Stand-in for the licence server, which can't be had here. It always refuses: no key passes.
namespace Licence
{
    public static class LicenceServer
    {
        public static bool Authenticate(string licenceKey)
        {
            return false;
        }
    }
}
