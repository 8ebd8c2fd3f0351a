// Stand-in for the Android host's Mono.Android assembly, which runs only on Android. It holds the
// one member the resource class calls. On the device, UpdateIdValues rewrites the ids of library
// resources to the values the app was packaged with; an app that has no library resources, as
// here, keeps the ids aapt wrote, so there is nothing to rewrite.
namespace Android.Runtime
{
    public static class ResourceIdManager
    {
        public static void UpdateIdValues()
        {
        }
    }
}
