#!/bin/sh
# Stand-in for the video player program (a host program this machine lacks) that the production
# jobs start on the camera's video stream (VideoPlayer.launch). It shows nothing: it records what it
# was asked to show, one line of arguments per start, in $TIC_VIDEOPLAYER_LOG or else in
# videoplayer.log beside this script.
echo "$*" >> "${TIC_VIDEOPLAYER_LOG:-$(dirname "$0")/videoplayer.log}"
