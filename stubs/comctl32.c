/* Stand-in for comctl32.dll: Mono's Windows Forms needs no common-controls set-up,
   so InitCommonControls does nothing. */
void InitCommonControls(void)
{
}
