; Ste-Anne template: one sample set (package 000010), eight ranks.

[required01]
PackageID=10
name=Demo Parish Organ
Shortname=DemoParish
supplierID=10
supplierName=Pelbetra stand-in samples
minimumVersion=1.0

[RANK_00]
sampleSet=10
sampleFolder=Subbass16
rankNumber=1
rankName=Subbass 16

[RANK_01]
sampleSet=10
sampleFolder=OpenDiapason8
rankNumber=2
rankName=Open Diapason 8
releaseFolder=OpenDiapason8/release
mediumReleaseFolder=OpenDiapason8/release_medium
mediumDuration=500

[RANK_02]
sampleSet=10
sampleFolder=StoppedDiapason8
rankNumber=3
rankName=Stopped Diapason 8

[RANK_03]
sampleSet=10
sampleFolder=Dulciana8
rankNumber=4
rankName=Dulciana 8
volume36=-3
volume96=-3

[RANK_04]
sampleSet=10
sampleFolder=Principal4
rankNumber=5
rankName=Principal 4
releaseFolder=Principal4/release

[RANK_05]
sampleSet=10
sampleFolder=Fifteenth2
rankNumber=6
rankName=Fifteenth 2

[RANK_06]
sampleSet=10
sampleFolder=Trumpet8
rankNumber=7
rankName=Trumpet 8
shortReleaseFolder=Trumpet8/release_short
shortDuration=180

[RANK_07]
sampleSet=10
sampleFolder=Chimes
rankNumber=8
rankName=Chimes
isPercussive=Y
