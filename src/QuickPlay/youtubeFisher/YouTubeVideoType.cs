namespace QuickPlay.youtubeFisher
{
    /// <summary>
    /// Used for format selection; Unknown covers unclassifiable streams and invalid links, not a
    /// real container.
    /// </summary>
    internal enum YouTubeVideoType
    {
        Mobile, //3GPP - mobile file reps
        Flash,  //FLV - flash file reps
        MP4,    //MP4 - high quality file reps
        WebM,   //WebM - html5 quality file reps
        Unknown //Unknown quality file reps, usually vevo videos or invalid urls that emit this one.
    }
}
