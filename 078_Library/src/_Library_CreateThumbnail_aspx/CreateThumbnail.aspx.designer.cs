namespace _Library_CreateThumbnail_aspx
{
}
