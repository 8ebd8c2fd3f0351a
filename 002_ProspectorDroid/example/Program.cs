// Prints the ids the app reads through Resource.Xml.
using System;
using Prospector.Droid;

Console.WriteLine($"image_share_filepaths = 0x{Resource.Xml.image_share_filepaths:x8}");
Console.WriteLine($"standalone_badge = 0x{Resource.Xml.standalone_badge:x8}");
Console.WriteLine($"xamarin_essentials_fileprovider_file_paths = 0x{Resource.Xml.xamarin_essentials_fileprovider_file_paths:x8}");
