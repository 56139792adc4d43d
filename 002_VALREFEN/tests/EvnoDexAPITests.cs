/*
 * Calls the EvnoDex client straight against the StandIn service to check parsing, segment bytes
 * and the messages of failed calls.
 */
using System;
using System.IO;
using System.Linq;
using System.Net;
using VALREFEN.EvnoDex.Models;
using Xunit;

namespace VALREFEN.EvnoDex.Tests
{
    [Collection(StandIn.Collection)]
    public class EvnoDexAPITests
    {
        public EvnoDexAPITests()
        {
            // Resets the credentials, since FailedCallsSayWhatFailed leaves a wrong password set.
            StandIn.SignIn();
        }

        [Fact]
        public void ProgramListAndSegmentComeBackAsServed()
        {
            APIProgram[] programs = EvnoDexAPI.GetPrograms();

            Assert.Equal(new[] { "NAT", "SA", "NAT" }, programs.Select(program => program.region));
            APIProgram sa = programs[1];
            Assert.Equal("South Australian News", sa.name);
            // ToUniversalTime undoes any conversion to local time made during JSON parsing, so the
            // ticks compare as UTC.
            Assert.Equal(new DateTime(2026, 1, 1, 0, 0, 0, DateTimeKind.Utc), sa.startDateUTC.ToUniversalTime());
            Assert.Equal(new[] { "sa_news_1.wav", "sa_news_2.wav" }, sa.audio.Select(segment => segment.filename));
            Assert.Equal(File.ReadAllBytes(StandIn.AudioFile(sa, 1)), EvnoDexAPI.GetAudioSegment(sa.guid, 1));
        }

        [Fact]
        public void FailedCallsSayWhatFailed()
        {
            string guid = EvnoDexAPI.GetPrograms()[0].guid;
            // Segment index 2 is past the program's segments, so the service answers 404.
            WebException unknownSegment = Assert.Throws<WebException>(() => EvnoDexAPI.GetAudioSegment(guid, 2));
            Assert.Contains("audio request failed", unknownSegment.Message);
            Assert.Contains("404", unknownSegment.Message);

            EvnoDexAPI.Credentials.SetUsernameAndPassword(StandIn.UserName, "wrong");
            // Call's wrapping puts the method name "support" in the message beside the service's
            // 401.
            WebException wrongPassword = Assert.Throws<WebException>(() => EvnoDexAPI.GetSupportInfo());
            Assert.Contains("support request failed", wrongPassword.Message);
            Assert.Contains("401", wrongPassword.Message);
        }
    }
}
